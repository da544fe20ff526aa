Partial Class Form1
    Inherits System.Windows.Forms.Form


    Friend WithEvents InterlineaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SingolaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dimensione15ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DoppiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BloccaSbloccaDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SbloccaModificaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AdvancedRichTextBoxn1 As Editor_Testi.AdvancedRichTextBoxn
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnsel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoDocumentoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InterruzionePaginaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents FILEDOCX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents impot_doc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents INFODocumentoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InfoMarginiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
