Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriToolStripMenuIte = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNuovo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FILEDOCX = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.impot_doc = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnteprimaStampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnsel = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetupPaginaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuFileRecenti = New System.Windows.Forms.ToolStripMenuItem()
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MdificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TagliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnInserisciTabella = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvidenziaRigaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnEvidenzia = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRimuoviEvidenziazione = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelezionaTuttoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.BloccaSbloccaDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SbloccaModificaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.InterruzionePaginaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbstampanti = New System.Windows.Forms.ToolStripComboBox()
        Me.cmbFormatoCarta = New System.Windows.Forms.ToolStripComboBox()
        Me.SupportiAPPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcolatriceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabellaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerificaFiscaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFPlusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrientamentoCartaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnCambiaOrientamento = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterlineaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingolaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Dimensione15ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoppiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoDocumentoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.INFODocumentoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoMarginiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCerca = New System.Windows.Forms.ToolStripButton()
        Me.txtCerca = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSostituisci = New System.Windows.Forms.ToolStripButton()
        Me.txtSostituisci = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblContatore = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPagine = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.numMargineInferiore = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.numMargineSinistro = New System.Windows.Forms.NumericUpDown()
        Me.numMargineSuperiore = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numMargineDestro = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AdvancedRichTextBoxn1 = New Editor_Testi.AdvancedRichTextBoxn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.TagliaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelezionaTuttoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlRighello = New System.Windows.Forms.Panel()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.SaveFileDialog2 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        CType(Me.numMargineInferiore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargineSinistro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargineSuperiore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMargineDestro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.MdificaToolStripMenuItem, Me.cmbstampanti, Me.cmbFormatoCarta, Me.SupportiAPPToolStripMenuItem, Me.OrientamentoCartaToolStripMenuItem, Me.InterlineaToolStripMenuItem, Me.InfoDocumentoToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1378, 27)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ApriToolStripMenuIte, Me.btnNuovo, Me.ToolStripSeparator1, Me.SalvaToolStripMenuItem, Me.FILEDOCX, Me.ToolStripSeparator2, Me.impot_doc, Me.ToolStripSeparator18, Me.ToolStripMenuItem1, Me.MenuFileRecenti, Me.EsciToolStripMenuItem})
        Me.FileToolStripMenuItem.Image = CType(resources.GetObject("FileToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FileToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 23)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ApriToolStripMenuIte
        '
        Me.ApriToolStripMenuIte.Image = CType(resources.GetObject("ApriToolStripMenuIte.Image"), System.Drawing.Image)
        Me.ApriToolStripMenuIte.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApriToolStripMenuIte.Name = "ApriToolStripMenuIte"
        Me.ApriToolStripMenuIte.Size = New System.Drawing.Size(208, 22)
        Me.ApriToolStripMenuIte.Text = "Apri File"
        '
        'btnNuovo
        '
        Me.btnNuovo.Image = CType(resources.GetObject("btnNuovo.Image"), System.Drawing.Image)
        Me.btnNuovo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNuovo.Name = "btnNuovo"
        Me.btnNuovo.Size = New System.Drawing.Size(208, 22)
        Me.btnNuovo.Text = "Nuovo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(205, 6)
        '
        'SalvaToolStripMenuItem
        '
        Me.SalvaToolStripMenuItem.Image = CType(resources.GetObject("SalvaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SalvaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        Me.SalvaToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SalvaToolStripMenuItem.Text = "Salva File (RTF-DOC-TXT)"
        '
        'FILEDOCX
        '
        Me.FILEDOCX.Image = CType(resources.GetObject("FILEDOCX.Image"), System.Drawing.Image)
        Me.FILEDOCX.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.FILEDOCX.Name = "FILEDOCX"
        Me.FILEDOCX.Size = New System.Drawing.Size(208, 22)
        Me.FILEDOCX.Text = "Salva formato DOCX"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(205, 6)
        '
        'impot_doc
        '
        Me.impot_doc.Image = CType(resources.GetObject("impot_doc.Image"), System.Drawing.Image)
        Me.impot_doc.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.impot_doc.Name = "impot_doc"
        Me.impot_doc.Size = New System.Drawing.Size(208, 22)
        Me.impot_doc.Text = "Importa DOC/DOCX"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnteprimaStampaToolStripMenuItem, Me.StampaToolStripMenuItem, Me.btnsel, Me.SetupPaginaToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(208, 22)
        Me.ToolStripMenuItem1.Text = "Stampa"
        '
        'AnteprimaStampaToolStripMenuItem
        '
        Me.AnteprimaStampaToolStripMenuItem.Image = CType(resources.GetObject("AnteprimaStampaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnteprimaStampaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AnteprimaStampaToolStripMenuItem.Name = "AnteprimaStampaToolStripMenuItem"
        Me.AnteprimaStampaToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.AnteprimaStampaToolStripMenuItem.Text = "Anteprima Stampa / Stampa"
        '
        'StampaToolStripMenuItem
        '
        Me.StampaToolStripMenuItem.Image = CType(resources.GetObject("StampaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StampaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.StampaToolStripMenuItem.Text = "Stampa"
        '
        'btnsel
        '
        Me.btnsel.Image = CType(resources.GetObject("btnsel.Image"), System.Drawing.Image)
        Me.btnsel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnsel.Name = "btnsel"
        Me.btnsel.Size = New System.Drawing.Size(224, 22)
        Me.btnsel.Text = "Stampa Selezione"
        '
        'SetupPaginaToolStripMenuItem
        '
        Me.SetupPaginaToolStripMenuItem.Image = CType(resources.GetObject("SetupPaginaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SetupPaginaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SetupPaginaToolStripMenuItem.Name = "SetupPaginaToolStripMenuItem"
        Me.SetupPaginaToolStripMenuItem.Size = New System.Drawing.Size(224, 22)
        Me.SetupPaginaToolStripMenuItem.Text = "Setup Pagina"
        '
        'MenuFileRecenti
        '
        Me.MenuFileRecenti.Image = CType(resources.GetObject("MenuFileRecenti.Image"), System.Drawing.Image)
        Me.MenuFileRecenti.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MenuFileRecenti.Name = "MenuFileRecenti"
        Me.MenuFileRecenti.Size = New System.Drawing.Size(208, 22)
        Me.MenuFileRecenti.Text = "Recenti"
        '
        'EsciToolStripMenuItem
        '
        Me.EsciToolStripMenuItem.Image = CType(resources.GetObject("EsciToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EsciToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.EsciToolStripMenuItem.Text = "Esci"
        '
        'MdificaToolStripMenuItem
        '
        Me.MdificaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripSeparator8, Me.CopiaToolStripMenuItem, Me.IncollaToolStripMenuItem, Me.ToolStripSeparator9, Me.ToolStripMenuItem4, Me.ToolStripSeparator6, Me.TagliaToolStripMenuItem, Me.ToolStripSeparator10, Me.btnInserisciTabella, Me.EvidenziaRigaToolStripMenuItem, Me.SelezionaTuttoToolStripMenuItem, Me.ToolStripSeparator16, Me.BloccaSbloccaDocumentoToolStripMenuItem, Me.SbloccaModificaToolStripMenuItem, Me.ToolStripSeparator17, Me.InterruzionePaginaToolStripMenuItem})
        Me.MdificaToolStripMenuItem.Image = CType(resources.GetObject("MdificaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MdificaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MdificaToolStripMenuItem.Name = "MdificaToolStripMenuItem"
        Me.MdificaToolStripMenuItem.Size = New System.Drawing.Size(82, 23)
        Me.MdificaToolStripMenuItem.Text = "Modifica"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = CType(resources.GetObject("ToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 22)
        Me.ToolStripMenuItem2.Text = "Annulla"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(177, 22)
        Me.ToolStripMenuItem3.Text = "Indietro"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(174, 6)
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.Image = CType(resources.GetObject("CopiaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopiaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        Me.CopiaToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.CopiaToolStripMenuItem.Text = "Copia"
        '
        'IncollaToolStripMenuItem
        '
        Me.IncollaToolStripMenuItem.Image = CType(resources.GetObject("IncollaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IncollaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.IncollaToolStripMenuItem.Name = "IncollaToolStripMenuItem"
        Me.IncollaToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.IncollaToolStripMenuItem.Text = "Incolla"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(174, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(177, 22)
        Me.ToolStripMenuItem4.Text = "Inserisci Immagine"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(174, 6)
        '
        'TagliaToolStripMenuItem
        '
        Me.TagliaToolStripMenuItem.Image = CType(resources.GetObject("TagliaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TagliaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TagliaToolStripMenuItem.Name = "TagliaToolStripMenuItem"
        Me.TagliaToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.TagliaToolStripMenuItem.Text = "Taglia"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(174, 6)
        '
        'btnInserisciTabella
        '
        Me.btnInserisciTabella.Image = CType(resources.GetObject("btnInserisciTabella.Image"), System.Drawing.Image)
        Me.btnInserisciTabella.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInserisciTabella.Name = "btnInserisciTabella"
        Me.btnInserisciTabella.Size = New System.Drawing.Size(177, 22)
        Me.btnInserisciTabella.Text = "Inserimento Tabella"
        '
        'EvidenziaRigaToolStripMenuItem
        '
        Me.EvidenziaRigaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEvidenzia, Me.btnRimuoviEvidenziazione})
        Me.EvidenziaRigaToolStripMenuItem.Image = CType(resources.GetObject("EvidenziaRigaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EvidenziaRigaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EvidenziaRigaToolStripMenuItem.Name = "EvidenziaRigaToolStripMenuItem"
        Me.EvidenziaRigaToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.EvidenziaRigaToolStripMenuItem.Text = "Evidenzia Riga"
        '
        'btnEvidenzia
        '
        Me.btnEvidenzia.Image = CType(resources.GetObject("btnEvidenzia.Image"), System.Drawing.Image)
        Me.btnEvidenzia.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEvidenzia.Name = "btnEvidenzia"
        Me.btnEvidenzia.Size = New System.Drawing.Size(123, 22)
        Me.btnEvidenzia.Text = "Evidenzia"
        '
        'btnRimuoviEvidenziazione
        '
        Me.btnRimuoviEvidenziazione.Image = CType(resources.GetObject("btnRimuoviEvidenziazione.Image"), System.Drawing.Image)
        Me.btnRimuoviEvidenziazione.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRimuoviEvidenziazione.Name = "btnRimuoviEvidenziazione"
        Me.btnRimuoviEvidenziazione.Size = New System.Drawing.Size(123, 22)
        Me.btnRimuoviEvidenziazione.Text = "Rimuovi "
        '
        'SelezionaTuttoToolStripMenuItem
        '
        Me.SelezionaTuttoToolStripMenuItem.Image = CType(resources.GetObject("SelezionaTuttoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SelezionaTuttoToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SelezionaTuttoToolStripMenuItem.Name = "SelezionaTuttoToolStripMenuItem"
        Me.SelezionaTuttoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.SelezionaTuttoToolStripMenuItem.Text = "Seleziona Tutto"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(174, 6)
        '
        'BloccaSbloccaDocumentoToolStripMenuItem
        '
        Me.BloccaSbloccaDocumentoToolStripMenuItem.Image = CType(resources.GetObject("BloccaSbloccaDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BloccaSbloccaDocumentoToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BloccaSbloccaDocumentoToolStripMenuItem.Name = "BloccaSbloccaDocumentoToolStripMenuItem"
        Me.BloccaSbloccaDocumentoToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.BloccaSbloccaDocumentoToolStripMenuItem.Text = "Blocca modifica"
        '
        'SbloccaModificaToolStripMenuItem
        '
        Me.SbloccaModificaToolStripMenuItem.Image = CType(resources.GetObject("SbloccaModificaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SbloccaModificaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SbloccaModificaToolStripMenuItem.Name = "SbloccaModificaToolStripMenuItem"
        Me.SbloccaModificaToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.SbloccaModificaToolStripMenuItem.Text = "Sblocca modifica"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(174, 6)
        '
        'InterruzionePaginaToolStripMenuItem
        '
        Me.InterruzionePaginaToolStripMenuItem.Image = CType(resources.GetObject("InterruzionePaginaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InterruzionePaginaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InterruzionePaginaToolStripMenuItem.Name = "InterruzionePaginaToolStripMenuItem"
        Me.InterruzionePaginaToolStripMenuItem.Size = New System.Drawing.Size(177, 22)
        Me.InterruzionePaginaToolStripMenuItem.Text = "Interruzione Pagina"
        '
        'cmbstampanti
        '
        Me.cmbstampanti.Name = "cmbstampanti"
        Me.cmbstampanti.Size = New System.Drawing.Size(150, 23)
        '
        'cmbFormatoCarta
        '
        Me.cmbFormatoCarta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormatoCarta.Name = "cmbFormatoCarta"
        Me.cmbFormatoCarta.Size = New System.Drawing.Size(150, 23)
        '
        'SupportiAPPToolStripMenuItem
        '
        Me.SupportiAPPToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CalcolatriceToolStripMenuItem, Me.TabellaToolStripMenuItem, Me.VerificaFiscaleToolStripMenuItem, Me.PDFPlusToolStripMenuItem})
        Me.SupportiAPPToolStripMenuItem.Image = CType(resources.GetObject("SupportiAPPToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupportiAPPToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SupportiAPPToolStripMenuItem.Name = "SupportiAPPToolStripMenuItem"
        Me.SupportiAPPToolStripMenuItem.Size = New System.Drawing.Size(105, 23)
        Me.SupportiAPPToolStripMenuItem.Text = "Supporti APP"
        '
        'CalcolatriceToolStripMenuItem
        '
        Me.CalcolatriceToolStripMenuItem.Image = CType(resources.GetObject("CalcolatriceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CalcolatriceToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CalcolatriceToolStripMenuItem.Name = "CalcolatriceToolStripMenuItem"
        Me.CalcolatriceToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CalcolatriceToolStripMenuItem.Text = "Calcolatrice"
        '
        'TabellaToolStripMenuItem
        '
        Me.TabellaToolStripMenuItem.Image = CType(resources.GetObject("TabellaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TabellaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabellaToolStripMenuItem.Name = "TabellaToolStripMenuItem"
        Me.TabellaToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.TabellaToolStripMenuItem.Text = "Tabella"
        '
        'VerificaFiscaleToolStripMenuItem
        '
        Me.VerificaFiscaleToolStripMenuItem.Image = CType(resources.GetObject("VerificaFiscaleToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VerificaFiscaleToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VerificaFiscaleToolStripMenuItem.Name = "VerificaFiscaleToolStripMenuItem"
        Me.VerificaFiscaleToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.VerificaFiscaleToolStripMenuItem.Text = "Verifica Fiscale"
        '
        'PDFPlusToolStripMenuItem
        '
        Me.PDFPlusToolStripMenuItem.Image = CType(resources.GetObject("PDFPlusToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PDFPlusToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PDFPlusToolStripMenuItem.Name = "PDFPlusToolStripMenuItem"
        Me.PDFPlusToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.PDFPlusToolStripMenuItem.Text = "PDF Plus"
        '
        'OrientamentoCartaToolStripMenuItem
        '
        Me.OrientamentoCartaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BtnCambiaOrientamento})
        Me.OrientamentoCartaToolStripMenuItem.Image = CType(resources.GetObject("OrientamentoCartaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OrientamentoCartaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OrientamentoCartaToolStripMenuItem.Name = "OrientamentoCartaToolStripMenuItem"
        Me.OrientamentoCartaToolStripMenuItem.Size = New System.Drawing.Size(140, 23)
        Me.OrientamentoCartaToolStripMenuItem.Text = "Orientamento Carta"
        '
        'BtnCambiaOrientamento
        '
        Me.BtnCambiaOrientamento.Image = CType(resources.GetObject("BtnCambiaOrientamento.Image"), System.Drawing.Image)
        Me.BtnCambiaOrientamento.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnCambiaOrientamento.Name = "BtnCambiaOrientamento"
        Me.BtnCambiaOrientamento.Size = New System.Drawing.Size(246, 22)
        Me.BtnCambiaOrientamento.Text = "Imposta Orizzontale (Landscape)"
        '
        'InterlineaToolStripMenuItem
        '
        Me.InterlineaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingolaToolStripMenuItem, Me.Dimensione15ToolStripMenuItem, Me.DoppiaToolStripMenuItem})
        Me.InterlineaToolStripMenuItem.Image = CType(resources.GetObject("InterlineaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InterlineaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InterlineaToolStripMenuItem.Name = "InterlineaToolStripMenuItem"
        Me.InterlineaToolStripMenuItem.Size = New System.Drawing.Size(84, 23)
        Me.InterlineaToolStripMenuItem.Text = "Interlinea"
        '
        'SingolaToolStripMenuItem
        '
        Me.SingolaToolStripMenuItem.Image = CType(resources.GetObject("SingolaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SingolaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SingolaToolStripMenuItem.Name = "SingolaToolStripMenuItem"
        Me.SingolaToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.SingolaToolStripMenuItem.Text = "Singola"
        '
        'Dimensione15ToolStripMenuItem
        '
        Me.Dimensione15ToolStripMenuItem.Image = CType(resources.GetObject("Dimensione15ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Dimensione15ToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Dimensione15ToolStripMenuItem.Name = "Dimensione15ToolStripMenuItem"
        Me.Dimensione15ToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.Dimensione15ToolStripMenuItem.Text = "Dimensione 1.5"
        '
        'DoppiaToolStripMenuItem
        '
        Me.DoppiaToolStripMenuItem.Image = CType(resources.GetObject("DoppiaToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DoppiaToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.DoppiaToolStripMenuItem.Name = "DoppiaToolStripMenuItem"
        Me.DoppiaToolStripMenuItem.Size = New System.Drawing.Size(155, 22)
        Me.DoppiaToolStripMenuItem.Text = "Doppia"
        '
        'InfoDocumentoToolStripMenuItem
        '
        Me.InfoDocumentoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.INFODocumentoToolStripMenuItem1, Me.InfoMarginiToolStripMenuItem})
        Me.InfoDocumentoToolStripMenuItem.Image = CType(resources.GetObject("InfoDocumentoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfoDocumentoToolStripMenuItem.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.InfoDocumentoToolStripMenuItem.Name = "InfoDocumentoToolStripMenuItem"
        Me.InfoDocumentoToolStripMenuItem.Size = New System.Drawing.Size(122, 23)
        Me.InfoDocumentoToolStripMenuItem.Text = "Info Documento"
        '
        'INFODocumentoToolStripMenuItem1
        '
        Me.INFODocumentoToolStripMenuItem1.Enabled = False
        Me.INFODocumentoToolStripMenuItem1.Name = "INFODocumentoToolStripMenuItem1"
        Me.INFODocumentoToolStripMenuItem1.Size = New System.Drawing.Size(167, 22)
        Me.INFODocumentoToolStripMenuItem1.Text = "INFO Documento"
        '
        'InfoMarginiToolStripMenuItem
        '
        Me.InfoMarginiToolStripMenuItem.Enabled = False
        Me.InfoMarginiToolStripMenuItem.Name = "InfoMarginiToolStripMenuItem"
        Me.InfoMarginiToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.InfoMarginiToolStripMenuItem.Text = "Info Margini"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3, Me.ToolStripButton18, Me.ToolStripSeparator3, Me.ToolStripButton4, Me.ToolStripButton5, Me.ToolStripButton6, Me.ToolStripSeparator4, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator5, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripButton11, Me.ToolStripSeparator7, Me.btnCerca, Me.txtCerca, Me.ToolStripSeparator13, Me.btnSostituisci, Me.txtSostituisci, Me.ToolStripSeparator12, Me.ToolStripButton22, Me.ToolStripButton12, Me.ToolStripSeparator11, Me.ToolStripButton17})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 27)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1378, 31)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton18.Text = "ToolStripButton18"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton4.Text = "ToolStripButton4"
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton6.Text = "ToolStripButton6"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton8.Text = "ToolStripButton8"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 31)
        '
        'btnCerca
        '
        Me.btnCerca.Image = CType(resources.GetObject("btnCerca.Image"), System.Drawing.Image)
        Me.btnCerca.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCerca.Name = "btnCerca"
        Me.btnCerca.Size = New System.Drawing.Size(65, 28)
        Me.btnCerca.Text = "Cerca"
        '
        'txtCerca
        '
        Me.txtCerca.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtCerca.Name = "txtCerca"
        Me.txtCerca.Size = New System.Drawing.Size(100, 31)
        Me.txtCerca.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(6, 31)
        '
        'btnSostituisci
        '
        Me.btnSostituisci.Image = CType(resources.GetObject("btnSostituisci.Image"), System.Drawing.Image)
        Me.btnSostituisci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSostituisci.Name = "btnSostituisci"
        Me.btnSostituisci.Size = New System.Drawing.Size(88, 28)
        Me.btnSostituisci.Text = "Sostituisci"
        '
        'txtSostituisci
        '
        Me.txtSostituisci.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtSostituisci.Name = "txtSostituisci"
        Me.txtSostituisci.Size = New System.Drawing.Size(100, 31)
        Me.txtSostituisci.TextBox.MinimumSize = New System.Drawing.Size(100, 0)
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton22.Text = "Margini"
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton12.Text = "ToolStripButton12"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 31)
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(28, 28)
        Me.ToolStripButton17.Text = "ToolStripButton17"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblContatore, Me.lblPagine})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 728)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1378, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblContatore
        '
        Me.lblContatore.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContatore.Name = "lblContatore"
        Me.lblContatore.Size = New System.Drawing.Size(19, 17)
        Me.lblContatore.Text = ",,,,"
        Me.lblContatore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPagine
        '
        Me.lblPagine.Name = "lblPagine"
        Me.lblPagine.Size = New System.Drawing.Size(22, 17)
        Me.lblPagine.Text = "....."
        Me.lblPagine.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 4000
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel1.Controls.Add(Me.SplitContainer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1378, 670)
        Me.Panel1.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.SplitContainer1.Panel1.BackgroundImage = CType(resources.GetObject("SplitContainer1.Panel1.BackgroundImage"), System.Drawing.Image)
        Me.SplitContainer1.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.AdvancedRichTextBoxn1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.pnlRighello)
        Me.SplitContainer1.Panel1MinSize = 200
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PrintPreviewControl1)
        Me.SplitContainer1.Panel2MinSize = 200
        Me.SplitContainer1.Size = New System.Drawing.Size(1378, 670)
        Me.SplitContainer1.SplitterDistance = 983
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.ToolStripContainer1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(593, 90)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Margini"
        Me.GroupBox1.Visible = False
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(15, 30)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 34)
        Me.Button1.TabIndex = 7
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.numMargineInferiore)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label5)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.numMargineSinistro)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.numMargineSuperiore)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label2)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label4)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.numMargineDestro)
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.Label3)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(513, 30)
        Me.ToolStripContainer1.Location = New System.Drawing.Point(61, 27)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(513, 55)
        Me.ToolStripContainer1.TabIndex = 6
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'numMargineInferiore
        '
        Me.numMargineInferiore.Location = New System.Drawing.Point(310, 8)
        Me.numMargineInferiore.Name = "numMargineInferiore"
        Me.numMargineInferiore.Size = New System.Drawing.Size(61, 20)
        Me.numMargineInferiore.TabIndex = 52
        Me.numMargineInferiore.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(259, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Inferiore"
        '
        'numMargineSinistro
        '
        Me.numMargineSinistro.Location = New System.Drawing.Point(66, 8)
        Me.numMargineSinistro.Name = "numMargineSinistro"
        Me.numMargineSinistro.Size = New System.Drawing.Size(61, 20)
        Me.numMargineSinistro.TabIndex = 49
        Me.numMargineSinistro.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'numMargineSuperiore
        '
        Me.numMargineSuperiore.Location = New System.Drawing.Point(435, 8)
        Me.numMargineSuperiore.Name = "numMargineSuperiore"
        Me.numMargineSuperiore.Size = New System.Drawing.Size(61, 20)
        Me.numMargineSuperiore.TabIndex = 51
        Me.numMargineSuperiore.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Sinistra"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.Label4.Location = New System.Drawing.Point(377, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Superiore"
        '
        'numMargineDestro
        '
        Me.numMargineDestro.Location = New System.Drawing.Point(192, 8)
        Me.numMargineDestro.Name = "numMargineDestro"
        Me.numMargineDestro.Size = New System.Drawing.Size(61, 20)
        Me.numMargineDestro.TabIndex = 50
        Me.numMargineDestro.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(148, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Destra"
        '
        'AdvancedRichTextBoxn1
        '
        Me.AdvancedRichTextBoxn1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AdvancedRichTextBoxn1.Location = New System.Drawing.Point(29, 40)
        Me.AdvancedRichTextBoxn1.Name = "AdvancedRichTextBoxn1"
        Me.AdvancedRichTextBoxn1.Size = New System.Drawing.Size(800, 625)
        Me.AdvancedRichTextBoxn1.TabIndex = 0
        Me.AdvancedRichTextBoxn1.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripSeparator14, Me.CopiaToolStripMenuItem1, Me.IncollaToolStripMenuItem1, Me.ToolStripSeparator15, Me.TagliaToolStripMenuItem1, Me.SelezionaTuttoToolStripMenuItem1, Me.IncollaImmagineToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(174, 170)
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem5.Text = "Annulla"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem6.Text = "Indietro"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(170, 6)
        '
        'CopiaToolStripMenuItem1
        '
        Me.CopiaToolStripMenuItem1.Name = "CopiaToolStripMenuItem1"
        Me.CopiaToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.CopiaToolStripMenuItem1.Text = "Copia"
        '
        'IncollaToolStripMenuItem1
        '
        Me.IncollaToolStripMenuItem1.Name = "IncollaToolStripMenuItem1"
        Me.IncollaToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.IncollaToolStripMenuItem1.Text = "Incolla"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(170, 6)
        '
        'TagliaToolStripMenuItem1
        '
        Me.TagliaToolStripMenuItem1.Name = "TagliaToolStripMenuItem1"
        Me.TagliaToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.TagliaToolStripMenuItem1.Text = "Taglia"
        '
        'SelezionaTuttoToolStripMenuItem1
        '
        Me.SelezionaTuttoToolStripMenuItem1.Name = "SelezionaTuttoToolStripMenuItem1"
        Me.SelezionaTuttoToolStripMenuItem1.Size = New System.Drawing.Size(173, 22)
        Me.SelezionaTuttoToolStripMenuItem1.Text = "Seleziona Tutto"
        '
        'IncollaImmagineToolStripMenuItem
        '
        Me.IncollaImmagineToolStripMenuItem.Name = "IncollaImmagineToolStripMenuItem"
        Me.IncollaImmagineToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.IncollaImmagineToolStripMenuItem.Text = "Inserisci Immagine"
        '
        'pnlRighello
        '
        Me.pnlRighello.BackColor = System.Drawing.Color.White
        Me.pnlRighello.Location = New System.Drawing.Point(29, 3)
        Me.pnlRighello.Name = "pnlRighello"
        Me.pnlRighello.Size = New System.Drawing.Size(800, 30)
        Me.pnlRighello.TabIndex = 5
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ToolStrip2.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton13, Me.ToolStripButton16, Me.ToolStripButton14, Me.ToolStripButton15, Me.ToolStripButton19, Me.ToolStripLabel1, Me.ToolStripButton20, Me.ToolStripButton21})
        Me.ToolStrip2.Location = New System.Drawing.Point(20, 6)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(192, 25)
        Me.ToolStrip2.TabIndex = 40
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "Attiva"
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Enabled = False
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "Disattiva"
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Enabled = False
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "Pagina Avanti"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Enabled = False
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "Pagina Indietro"
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Enabled = False
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.Text = "Stampa"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(19, 22)
        Me.ToolStripLabel1.Text = "...."
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Enabled = False
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton20.Text = "Rigenera"
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Enabled = False
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton21.Text = "Salva Pagina"
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(3, 44)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(358, 625)
        Me.PrintPreviewControl1.TabIndex = 36
        Me.PrintPreviewControl1.UseAntiAlias = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1378, 750)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "Editor Testi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ContentPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        CType(Me.numMargineInferiore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargineSinistro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargineSuperiore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMargineDestro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
