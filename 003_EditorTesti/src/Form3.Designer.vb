<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.OrientamentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrizzontaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoFileRTFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.AdvancedRichTextBoxn1 = New Editor_Testi.AdvancedRichTextBoxn()
        Me.cmbFormatoCarta = New System.Windows.Forms.ComboBox()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PrintPreviewControl1)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1155, 747)
        Me.Panel1.TabIndex = 1
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(422, 24)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(517, 699)
        Me.PrintPreviewControl1.TabIndex = 53
        Me.PrintPreviewControl1.UseAntiAlias = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel2.AutoSize = True
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmbFormatoCarta)
        Me.Panel2.Controls.Add(Me.Button6)
        Me.Panel2.Controls.Add(Me.Button5)
        Me.Panel2.Controls.Add(Me.ComboBox1)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.Button4)
        Me.Panel2.Controls.Add(Me.Button3)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.MenuStrip1)
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(176, 747)
        Me.Panel2.TabIndex = 43
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(15, 427)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(136, 74)
        Me.Button6.TabIndex = 60
        Me.Button6.Text = "IMMAGINE PDF"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(15, 347)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(136, 74)
        Me.Button5.TabIndex = 59
        Me.Button5.Text = "STAMPA IMMAGINE"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(15, 37)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(136, 21)
        Me.ComboBox1.TabIndex = 44
        Me.ComboBox1.Text = "Stampante"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.ForeColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(12, 596)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "..."
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(15, 107)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(136, 74)
        Me.Button4.TabIndex = 56
        Me.Button4.Text = "AVANTI"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(15, 187)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(136, 74)
        Me.Button3.TabIndex = 55
        Me.Button3.Text = "INDIETRO"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(15, 267)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(136, 74)
        Me.Button2.TabIndex = 54
        Me.Button2.Text = "STAMPA"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(15, 509)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(136, 73)
        Me.Button1.TabIndex = 44
        Me.Button1.Text = "CHIUDI"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.Control
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrientamentoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(174, 24)
        Me.MenuStrip1.TabIndex = 58
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'OrientamentoToolStripMenuItem
        '
        Me.OrientamentoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OrizzontaleToolStripMenuItem, Me.ToolStripSeparator1, Me.InfoFileRTFToolStripMenuItem})
        Me.OrientamentoToolStripMenuItem.Image = CType(resources.GetObject("OrientamentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OrientamentoToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OrientamentoToolStripMenuItem.Name = "OrientamentoToolStripMenuItem"
        Me.OrientamentoToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.OrientamentoToolStripMenuItem.Text = "Opzioni"
        Me.OrientamentoToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OrizzontaleToolStripMenuItem
        '
        Me.OrizzontaleToolStripMenuItem.Image = CType(resources.GetObject("OrizzontaleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OrizzontaleToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OrizzontaleToolStripMenuItem.Name = "OrizzontaleToolStripMenuItem"
        Me.OrizzontaleToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.OrizzontaleToolStripMenuItem.Text = "Orizzontale"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(135, 6)
        '
        'InfoFileRTFToolStripMenuItem
        '
        Me.InfoFileRTFToolStripMenuItem.Image = CType(resources.GetObject("InfoFileRTFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfoFileRTFToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InfoFileRTFToolStripMenuItem.Name = "InfoFileRTFToolStripMenuItem"
        Me.InfoFileRTFToolStripMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.InfoFileRTFToolStripMenuItem.Text = "Info File RTF"
        '
        'AdvancedRichTextBoxn1
        '
        Me.AdvancedRichTextBoxn1.Location = New System.Drawing.Point(1058, 71)
        Me.AdvancedRichTextBoxn1.Name = "AdvancedRichTextBoxn1"
        Me.AdvancedRichTextBoxn1.Size = New System.Drawing.Size(479, 639)
        Me.AdvancedRichTextBoxn1.TabIndex = 0
        Me.AdvancedRichTextBoxn1.Text = ""
        '
        'cmbFormatoCarta
        '
        Me.cmbFormatoCarta.FormattingEnabled = True
        Me.cmbFormatoCarta.Location = New System.Drawing.Point(15, 64)
        Me.cmbFormatoCarta.Name = "cmbFormatoCarta"
        Me.cmbFormatoCarta.Size = New System.Drawing.Size(136, 21)
        Me.cmbFormatoCarta.TabIndex = 61
        Me.cmbFormatoCarta.Text = "Formato"
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1155, 747)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AdvancedRichTextBoxn1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.Text = "Stampa Selezione"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AdvancedRichTextBoxn1 As AdvancedRichTextBoxn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewControl1 As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents OrientamentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OrizzontaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InfoFileRTFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbFormatoCarta As System.Windows.Forms.ComboBox
End Class
