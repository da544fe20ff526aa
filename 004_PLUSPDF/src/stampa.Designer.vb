<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stampa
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stampa))
        Me.btnAnteprima = New System.Windows.Forms.Button
        Me.btnStampa = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.confpagina = New System.Windows.Forms.Button
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lista_stampanti = New System.Windows.Forms.ComboBox
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAnteprima
        '
        Me.btnAnteprima.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAnteprima.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnteprima.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAnteprima.Image = CType(resources.GetObject("btnAnteprima.Image"), System.Drawing.Image)
        Me.btnAnteprima.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprima.Location = New System.Drawing.Point(12, 125)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(248, 59)
        Me.btnAnteprima.TabIndex = 0
        Me.btnAnteprima.Text = "Anteprima"
        Me.btnAnteprima.UseVisualStyleBackColor = False
        '
        'btnStampa
        '
        Me.btnStampa.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStampa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnStampa.Image = CType(resources.GetObject("btnStampa.Image"), System.Drawing.Image)
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(12, 190)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(248, 56)
        Me.btnStampa.TabIndex = 1
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.UseVisualStyleBackColor = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(12, 252)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(248, 60)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Esci"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'confpagina
        '
        Me.confpagina.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.confpagina.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.confpagina.ForeColor = System.Drawing.SystemColors.WindowText
        Me.confpagina.Image = CType(resources.GetObject("confpagina.Image"), System.Drawing.Image)
        Me.confpagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.confpagina.Location = New System.Drawing.Point(9, 59)
        Me.confpagina.Name = "confpagina"
        Me.confpagina.Size = New System.Drawing.Size(251, 60)
        Me.confpagina.TabIndex = 10
        Me.confpagina.Text = "Setup"
        Me.confpagina.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(20, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'lista_stampanti
        '
        Me.lista_stampanti.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lista_stampanti.FormattingEnabled = True
        Me.lista_stampanti.Location = New System.Drawing.Point(50, 12)
        Me.lista_stampanti.Name = "lista_stampanti"
        Me.lista_stampanti.Size = New System.Drawing.Size(210, 21)
        Me.lista_stampanti.TabIndex = 11
        '
        'stampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GrayText
        Me.ClientSize = New System.Drawing.Size(274, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lista_stampanti)
        Me.Controls.Add(Me.confpagina)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnAnteprima)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "stampa"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa"
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents confpagina As System.Windows.Forms.Button
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lista_stampanti As System.Windows.Forms.ComboBox
End Class
