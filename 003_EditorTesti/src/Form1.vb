' Declares the state and controls of a Windows Forms window: menu and tool strips, open, save,
' font, color, page-setup, print and print-preview dialogs, a print document, and status-strip
' labels, all held as WithEvents fields so handlers can attach to them through Handles clauses.
' Plain fields hold flags, strings, page counters and four margin values, each starting at its
' type's default (False, Nothing or 0) until other code assigns it. A Win32 SendMessage import and
' the EM_FORMATRANGE message number give the form a way to ask a rich edit control to lay out text
' for a device.
Imports System.IO
Imports System.Drawing.Imaging
Imports SPIRE.Doc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Like CHIUDI below, this starts as False and changes only when other code assigns it.
    ''' </summary>
    Dim SALVA As Boolean

    Dim CHIUDI As Boolean
    ''' <summary>
    ''' String fields such as this one, fileaperto and titolo start as Nothing, not an empty string,
    ''' so code reading them must allow for Nothing.
    ''' </summary>
    Dim cfil As String

    ''' <summary>
    ''' Both counters start at 0, so any code that reads them before they are set sees zero.
    ''' </summary>
    Dim PAGN, PAGT As Integer ' Variabile per memorizzare la pagina corrente
    Dim larghezzaTarget As Integer
    Dim indice As Integer 'Indice usato per registrare l'indice con la cui lista viene popolato il menu File recenti


    Dim fileaperto As String

    Dim titolo As String


    ''' <summary>
    ''' The four margins start at 0 and carry no unit of their own; the code that fills them decides
    ''' the scale.
    ''' </summary>
    Private margineSinistro As Integer
    Private margineDestro As Integer
    Private margineSuperiore As Integer
    Private margineInferiore As Integer
    ''' <summary>
    ''' WM_USER is &amp;H400 (1024), the first message number Windows leaves for control-specific
    ''' messages.
    ''' </summary>
    Private Const WM_USER As Integer = &H400
    ''' <summary>
    ''' 1024 + 57 = 1081 (&amp;H439), the rich edit message that formats a character range for a
    ''' target device; the value must match Win32 exactly, or SendMessage delivers a different
    ''' message.
    ''' </summary>
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls with Handles, and assigning a new object to
    ''' one of these fields moves the bound handlers to that object.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriToolStripMenuIte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnNuovo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SalvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents MdificaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncollaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TagliaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnCerca As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtCerca As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btnSostituisci As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSostituisci As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents lblContatore As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnteprimaStampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page until the handler reports that no more pages
    ''' follow, so any page position kept between those calls must live in form fields.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StampaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents SetupPaginaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblPagine As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' The ANSI entry point SendMessageA is named explicitly; lParam is an IntPtr so a pointer to
    ''' unmanaged memory, such as a marshalled FORMATRANGE structure, can be passed, and the Integer
    ''' result carries the control's reply.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", EntryPoint:="SendMessageA")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer,
    ByVal lParam As IntPtr) As Integer
    End Function

End Class
