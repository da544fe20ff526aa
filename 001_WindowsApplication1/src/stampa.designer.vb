<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stampa
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stampa))
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.btnStampa = New System.Windows.Forms.Button
        Me.btnAnteprima = New System.Windows.Forms.Button
        Me.stampi = New System.Drawing.Printing.PrintDocument
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lista_stampanti = New System.Windows.Forms.ComboBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.confpagina = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(28, 285)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(263, 60)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Esci"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btnStampa
        '
        Me.btnStampa.BackColor = System.Drawing.Color.White
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStampa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnStampa.Image = CType(resources.GetObject("btnStampa.Image"), System.Drawing.Image)
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStampa.Location = New System.Drawing.Point(28, 210)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(263, 60)
        Me.btnStampa.TabIndex = 4
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.UseVisualStyleBackColor = False
        '
        'btnAnteprima
        '
        Me.btnAnteprima.BackColor = System.Drawing.Color.White
        Me.btnAnteprima.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnteprima.ForeColor = System.Drawing.SystemColors.WindowText
        Me.btnAnteprima.Image = CType(resources.GetObject("btnAnteprima.Image"), System.Drawing.Image)
        Me.btnAnteprima.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnteprima.Location = New System.Drawing.Point(28, 134)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(263, 60)
        Me.btnAnteprima.TabIndex = 3
        Me.btnAnteprima.Text = "Anteprima"
        Me.btnAnteprima.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(297, 182)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'lista_stampanti
        '
        Me.lista_stampanti.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.lista_stampanti.FormattingEnabled = True
        Me.lista_stampanti.Location = New System.Drawing.Point(69, 12)
        Me.lista_stampanti.Name = "lista_stampanti"
        Me.lista_stampanti.Size = New System.Drawing.Size(222, 21)
        Me.lista_stampanti.TabIndex = 7
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(47, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 8
        Me.PictureBox2.TabStop = False
        '
        'confpagina
        '
        Me.confpagina.BackColor = System.Drawing.Color.White
        Me.confpagina.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.confpagina.ForeColor = System.Drawing.SystemColors.WindowText
        Me.confpagina.Image = CType(resources.GetObject("confpagina.Image"), System.Drawing.Image)
        Me.confpagina.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.confpagina.Location = New System.Drawing.Point(28, 58)
        Me.confpagina.Name = "confpagina"
        Me.confpagina.Size = New System.Drawing.Size(263, 60)
        Me.confpagina.TabIndex = 9
        Me.confpagina.Text = "Setup"
        Me.confpagina.UseVisualStyleBackColor = False
        '
        'stampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(334, 361)
        Me.ControlBox = False
        Me.Controls.Add(Me.confpagina)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.lista_stampanti)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnAnteprima)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "stampa"
        Me.Opacity = 0.95
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stampa"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents stampi As System.Drawing.Printing.PrintDocument
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lista_stampanti As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents confpagina As System.Windows.Forms.Button
End Class
