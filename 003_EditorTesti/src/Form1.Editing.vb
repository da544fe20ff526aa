' Implements the editing form around a rich text box laid out as a page: it opens and saves RTF or
' plain text, applies formatting, finds and replaces text, inserts scaled images and prints. Page
' margins are kept in impostazioniPagina in hundredths of an inch. inizio converts them from the
' millimetre fields, ApplicaMarginiAVideo shows them as paragraph indents, the ruler paint handler
' shades them, and SalvaRtfConFormato writes them as RTF twips. Page counting and printing both
' have the control lay out text through EM_FORMATRANGE with FORMATRANGE structures; counting only
' measures, while printing renders one page per PrintPage call and carries the next start index in
' checkPrintIndex. AggiornaLayoutFoglio runs on load, resize and splitter moves; it re-centres the
' sheet, reapplies the margins and refreshes the page, word and character counters.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports DocumentFormat.OpenXml.Office.CustomUI
Imports DocumentFormat.OpenXml

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Character index where the next Find starts. It moves past each match, drops to 0 when the
    ''' search wraps, and follows the caret whenever the selection is empty.
    ''' </summary>
    Dim ultimaPosizioneRicerca As Integer = 0
    ''' <summary>
    ''' gdi32 CopyEnhMetaFile: copies an enhanced metafile handle to the file named by sFile, passed
    ''' as a wide string, and returns the handle of the copy.
    ''' </summary>
    <DllImport("gdi32.dll", SetLastError:=True, EntryPoint:="CopyEnhMetaFile",
      CharSet:=CharSet.Unicode, ExactSpelling:=False, PreserveSig:=True,
      CallingConvention:=CallingConvention.StdCall)>
    Private Shared Function CopyEnhMetaFile(hemfSrc As IntPtr,
      <MarshalAs(UnmanagedType.LPWStr)> sFile As String) As IntPtr
    End Function
    ''' <summary>
    ''' user32 SetClipboardData: puts the memory handle hMem on the clipboard under format wFormat.
    ''' </summary>
    <DllImport("user32.dll")>
    Private Shared Function SetClipboardData(ByVal wFormat As UInt32,
                                             ByVal hMem As IntPtr) As IntPtr
    End Function


    ''' <summary>
    ''' Sequential layout keeps the field order and sizes of the Win32 CHARRANGE, so the structure
    ''' marshals as the character range that EM_FORMATRANGE expects.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure CHARRANGE
        Public cpMin As Integer
        Public cpMax As Integer
    End Structure
    ''' <summary>
    ''' Win32 RECT in the same field order. Here it holds twip coordinates for EM_FORMATRANGE.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure
    ''' <summary>
    ''' Mirrors the Win32 FORMATRANGE. The field order must stay as written, because
    ''' Marshal.StructureToPtr copies the fields in this order into the block passed as lParam.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure FORMATRANGE
        Public hdc As IntPtr
        Public hdcTarget As IntPtr
        Public rc As RECT
        Public rcPage As RECT
        Public chrg As CHARRANGE
    End Structure

    Private WithEvents printDoc As New PrintDocument()
    ''' <summary>
    ''' Index of the first character that is not yet printed. Each PrintPage call starts from it and
    ''' then advances it. It is reset to 0 before a print or preview starts and again after the last
    ''' page.
    ''' </summary>
    Private checkPrintIndex As Integer = 0
    ''' <summary>
    ''' Page settings shared by the margin setup, page counting and the on-screen indents. Margins
    ''' are in hundredths of an inch.
    ''' </summary>
    Dim impostazioniPagina As New PageSettings()
    ''' <summary>
    ''' Startup order matters: the defaults and margins are set first, and the layout is computed
    ''' before any file named on the command line is opened.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        titolo = My.Application.Info.ProductName + " - " + String.Format("Versione {0}", My.Application.Info.Version.ToString())
        Me.Text = titolo + " - " + "Nuovo"
        CHIUDI = True
        ' indice picks the paper entry that SalvaRtfConFormato uses. The value 1 selects its
        ' middle case.
        indice = 1
        ' Default image width, which ToolStripMenuItem4_Click replaces with a value between 50 and
        ' 400.
        larghezzaTarget = 300
        AdvancedRichTextBoxn1.AllowDrop = True
        AggiornaMenuFileRecenti()

        SplitContainer1.Panel1MinSize = 400
        SplitContainer1.Panel2MinSize = 200
        ' Both of these run before Modified is cleared, because the layout pass reselects all the
        ' text to set indents.
        InizializzaElencoStampanti()
        inizio()

        PrintPreviewControl1.AutoZoom = True
        PrintPreviewControl1.Select()
        ' Cleared after the layout pass so that setup reformatting does not count as a user edit.
        AdvancedRichTextBoxn1.Modified = False
        ' The mouse-wheel handler is attached in code, so wheel scrolling turns pages in the
        ' embedded preview.
        AddHandler PrintPreviewControl1.MouseWheel, AddressOf PrintPreviewControl1_MouseWheel

        ' Runs last, after all defaults are in place, so a file passed on the command line is
        ' loaded into a fully set-up editor.
        CONTROLLA_COMMAND()
    End Sub
    ''' <summary>
    ''' Resets the four margin fields to 15/15/20/20 mm and converts them to hundredths of an inch.
    ''' mm / 0.254 gives hundredths of an inch: for example, 15 / 0.254 ≈ 59.06 and 20 / 0.254 ≈
    ''' 78.74.
    ''' </summary>
    Private Sub inizio()

        numMargineSinistro.Value = 15
        numMargineDestro.Value = 15
        numMargineSuperiore.Value = 20
        numMargineInferiore.Value = 20
        margineSinistro = Convert.ToDouble(numMargineSinistro.Value) / 0.254
        margineDestro = Convert.ToDouble(numMargineDestro.Value) / 0.254
        margineSuperiore = Convert.ToDouble(numMargineSuperiore.Value) / 0.254
        margineInferiore = Convert.ToDouble(numMargineInferiore.Value) / 0.254

        ' Margins takes the values in the order left, right, top, bottom.
        impostazioniPagina.Margins = New System.Drawing.Printing.Margins(margineSinistro, margineDestro, margineSuperiore, margineInferiore)
        ' PrintDocument1 prints with these settings from then on, so printing uses the same
        ' margins as the screen layout.
        PrintDocument1.DefaultPageSettings = impostazioniPagina
        CaricaMarginiAttualiInMillimetri()
        AggiornaLayoutFoglio()
    End Sub
    ''' <summary>
    ''' argomenti(0) is the program path, so only the first real argument is used, as the file to
    ''' open. Any further arguments are ignored.
    ''' </summary>
    Private Sub CONTROLLA_COMMAND()
        Dim argomenti As String() = Environment.GetCommandLineArgs()
        If argomenti.Length > 1 Then
            cfil = argomenti(1).Trim(""""c) 'rimuove eventuali virgolette aggiunte dal sistema
            subito()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Turns the wheel into page navigation in the embedded preview. PAGN is the 1-based page shown
    ''' and PAGT is the total set by AggiornaContatori; for example, StartPage 2 shows "Pagina :3di
    ''' 7".
    ''' </summary>
    Private Sub PrintPreviewControl1_MouseWheel(sender As Object, e As MouseEventArgs)
        If e.Delta > 0 Then

            ' Rotazione verso l'alto => va alla pagina precedente
            If PrintPreviewControl1.StartPage > 0 Then
                ' Guarded at 0 so that scrolling up on the first page does nothing.
                PrintPreviewControl1.StartPage -= 1

                PAGN = PrintPreviewControl1.StartPage + 1
                ToolStripLabel1.Text = "Pagina :" + PAGN.ToString + "di " + PAGT.ToString
            End If
        Else
            ' Rotazione verso il basso => va alla pagina successiva
            PrintPreviewControl1.StartPage += 1
            ' Scrolling down increments StartPage without comparing it to PAGT.
            PAGN = PrintPreviewControl1.StartPage + 1
            ToolStripLabel1.Text = "Pagina :" + PAGN.ToString + "di " + PAGT.ToString
        End If

        ' Forza il ricalcolo del rendering
        PrintPreviewControl1.Invalidate()
    End Sub
    ''' <summary>
    ''' Every resize recentres the sheet and recounts pages.
    ''' </summary>
    Private Sub Form1_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        AggiornaLayoutFoglio()
    End Sub


    ''' <summary>
    ''' Centres the text box in the left panel and keeps at least 20 px of gap. It puts the ruler
    ''' directly above the box at the same left and width, fills the right panel with the preview
    ''' under its toolbar, and then reapplies margins and counters.
    ''' </summary>
    Private Sub AggiornaLayoutFoglio()
        ' Example: panel 1000 px and box 800 px give 100; panel 700 px gives -50, which the check
        ' below raises to 20.
        Dim margineX As Integer = (SplitContainer1.Panel1.Width - AdvancedRichTextBoxn1.Width) / 2
        If margineX < 20 Then
            margineX = 20
        End If

        pnlRighello.Location = New Point(margineX, 10)
        pnlRighello.Width = AdvancedRichTextBoxn1.Width

        ' The box starts just below the ruler, so the ruler's ticks line up with the text.
        AdvancedRichTextBoxn1.Location = New Point(margineX, 10 + pnlRighello.Height)

        pnlRighello.Left = AdvancedRichTextBoxn1.Left

        ' Barra degli strumenti
        ToolStrip2.Top = 20
        ToolStrip2.Left = 3

        ' Centra anteprima
        PrintPreviewControl1.Left = 0
        ' The preview sits below the toolbar, which is pinned at y = 20, and takes the remaining
        ' height.
        PrintPreviewControl1.Top = 20 + ToolStrip2.Height
        PrintPreviewControl1.Width = SplitContainer1.Panel2.Width
        PrintPreviewControl1.Height = SplitContainer1.Panel2.Height - (20 + ToolStrip2.Height)

        ' Margins are reapplied before the ruler repaints, so indents and shaded ruler bands come
        ' from the same values.
        ApplicaMarginiAVideo()
        pnlRighello.Invalidate()

        ' The height follows the panel, which overrides the fixed height set by the orientation
        ' button.
        AdvancedRichTextBoxn1.Height = SplitContainer1.Panel1.Height - (20 + StatusStrip1.Height)
        ' Runs last because page counting depends on the final width and margins.
        AggiornaContatori()
    End Sub
    ''' <summary>
    ''' Turns the page margins into on-screen indents. Hundredths of an inch × 0.96 gives pixels at
    ''' 96 DPI; for example, 59 → 57 px.
    ''' </summary>
    Private Sub ApplicaMarginiAVideo()
        Dim sinistro As Integer = CInt(impostazioniPagina.Margins.Left * 0.96)
        Dim destro As Integer = CInt(impostazioniPagina.Margins.Right * 0.96)
        ' SelectionIndent only affects selected paragraphs, so the whole text is selected first.
        ' The user's selection is put back afterwards.
        Dim inizio As Integer = AdvancedRichTextBoxn1.SelectionStart
        ' Saved so the caret or selection can be restored once every paragraph has been
        ' reindented.
        Dim lunghezza As Integer = AdvancedRichTextBoxn1.SelectionLength
        AdvancedRichTextBoxn1.SelectAll()
        AdvancedRichTextBoxn1.SelectionIndent = sinistro
        AdvancedRichTextBoxn1.SelectionRightIndent = destro
        ' The wrap width is the box width minus the right margin, so lines break where the right
        ' margin band begins.
        AdvancedRichTextBoxn1.RightMargin = AdvancedRichTextBoxn1.Width - destro

        AdvancedRichTextBoxn1.Select(inizio, lunghezza)
    End Sub

    ''' <summary>
    ''' Toggles between portrait and landscape. It swaps the box between 800×1100 and 1100×800,
    ''' labels the button with the opposite orientation, refreshes the preview if one is loaded, and
    ''' recentres the sheet.
    ''' </summary>
    Private Sub BtnCambiaOrientamento_Click(sender As Object, e As EventArgs) Handles BtnCambiaOrientamento.Click

        'PrintDocument1 è il tuo oggetto PrintDocument
        Dim scap As Boolean = PrintDocument1.DefaultPageSettings.Landscape

        ' The Landscape setting made here is what SalvaRtfConFormato uses to choose the
        ' orientation it writes.
        If scap Then
            ' In portrait the box is narrower than tall, and the button offers landscape next.
            PrintDocument1.DefaultPageSettings.Landscape = False
            AdvancedRichTextBoxn1.Width = 800
            AdvancedRichTextBoxn1.Height = 1100
            BtnCambiaOrientamento.Text = "Imposta Orizzontale (Landscape)"
            MessageBox.Show("Orientamento impostato su: Verticale (Portrait)")
        Else
            PrintDocument1.DefaultPageSettings.Landscape = True
            AdvancedRichTextBoxn1.Width = 1100
            AdvancedRichTextBoxn1.Height = 800
            BtnCambiaOrientamento.Text = "Imposta Verticale (Portrait)"

            MessageBox.Show("Orientamento impostato su: Orizzontale (Landscape)")
        End If

        ' Se l'anteprima ha un documento, forziamo un refresh per applicare subito il cambiamento.
        If IsNothing(PrintPreviewControl1.Document) Then
        Else
            ' Rebuilt only when a preview document exists, so the change shows at once.
            MostraAnteprimaIntegrata()
        End If
        ' Aggiorna il layout per centrare il foglio in base alla nuova larghezza
        AggiornaLayoutFoglio()
    End Sub
    ''' <summary>
    ''' Matches the button label to an orientation read from a file: when scap is true the button
    ''' offers portrait, otherwise landscape. It then refreshes any loaded preview and the layout.
    ''' </summary>
    Private Sub leggi_orie(ByVal scap As Boolean, ByVal h As Integer, ByVal w As Integer, ByVal filertf As String)
        If scap Then
            BtnCambiaOrientamento.Text = "Imposta Verticale (Portrait)"
        Else
            BtnCambiaOrientamento.Text = "Imposta orizzontale (Landscape)"
        End If

        If IsNothing(PrintPreviewControl1.Document) Then
        Else
            MostraAnteprimaIntegrata()
        End If

        AggiornaLayoutFoglio()
    End Sub
    ''' <summary>
    ''' Counts how many pages the text fills at the current paper size and margins, and returns the
    ''' 1-based page holding the caret through paginaCorrente. For empty text it returns 1 and 1.
    ''' </summary>
    Private Function CalcolaPagine(ByRef paginaCorrente As Integer) As Integer
        Dim nPaginaTotale As Integer = 0
        paginaCorrente = 1
        If AdvancedRichTextBoxn1.TextLength = 0 Then
            paginaCorrente = 1
            Return 1
        End If

        ' A screen DC is used both to draw into and as the target device, so the measurement is
        ' based on screen font metrics.
        Using g As Graphics = AdvancedRichTextBoxn1.CreateGraphics()


            Dim hdc As IntPtr = g.GetHdc()

            ' EM_FORMATRANGE works in twips. Values in hundredths of an inch × 14.4 give twips
            ' (1440 per inch); for example, 850 → 12240.
            Dim pageBounds As New RECT()
            pageBounds.Top = 0
            pageBounds.Left = 0
            ' Struttura della FORMATRANGE
            ' PaperSize keeps its portrait sides; in landscape the sheet is turned, as when printing.
            Dim larghezzaFoglio As Integer = If(impostazioniPagina.Landscape, impostazioniPagina.PaperSize.Height, impostazioniPagina.PaperSize.Width)
            ' In landscape the paper's height and width swap roles, so the long side becomes the
            ' sheet's width.
            Dim altezzaFoglio As Integer = If(impostazioniPagina.Landscape, impostazioniPagina.PaperSize.Width, impostazioniPagina.PaperSize.Height)
            pageBounds.Bottom = CInt(altezzaFoglio * 14.4)
            pageBounds.Right = CInt(larghezzaFoglio * 14.4)

            Dim marginBounds As New RECT()
            marginBounds.Top = CInt(impostazioniPagina.Margins.Top * 14.4)
            marginBounds.Left = CInt(impostazioniPagina.Margins.Left * 14.4)
            ' The bottom and right edges of the text area are the sheet size minus the margin,
            ' converted to twips.
            marginBounds.Bottom = CInt((altezzaFoglio - impostazioniPagina.Margins.Bottom) * 14.4)
            marginBounds.Right = CInt((larghezzaFoglio - impostazioniPagina.Margins.Right) * 14.4)

            ' Imposta le strutture di formattazione
            Dim fr As New FORMATRANGE()
            fr.hdc = hdc
            fr.hdcTarget = hdc
            fr.rc = marginBounds
            fr.rcPage = pageBounds

            ' Start of the page being measured. Each call moves it to the first character that did
            ' not fit.
            Dim nBeginPos As Integer = 0
            Dim nCurrentCursorPos As Integer = AdvancedRichTextBoxn1.SelectionStart

            ' Alloca lo spazio necessario in memoria
            Dim lParam As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(fr))

            ' Example: with 5000 characters, the calls return 2100, 4300 and then 5000, which
            ' gives 3 pages. A caret at 3000 lies at or after the starts 0 and 2100 only, so it
            ' ends on page 2.
            While nBeginPos < AdvancedRichTextBoxn1.TextLength
                ' The last page whose start index is not beyond the caret becomes the current
                ' page.
                nPaginaTotale += 1
                ' se il cursore corrente è all'interno del 
                ' range di testo che stiamo controllando, 
                ' allora siamo sulla pagina corretta
                If (nCurrentCursorPos >= nBeginPos) Then paginaCorrente = nPaginaTotale
                fr.chrg.cpMin = nBeginPos
                ' Each page is measured from its start to the end of the text. The control fits as
                ' much as the page holds and returns where it stopped.
                fr.chrg.cpMax = AdvancedRichTextBoxn1.TextLength
                ' invochiamo il EM_FORMATRANGE solo su lParam
                Marshal.StructureToPtr(fr, lParam, False)
                ' wParam 0 measures without drawing.
                Dim nNextPos As Integer = SendMessage(Me.AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, 0, lParam)
                ' questo vuol dire che non c'è più testo
                ' da renderizzare e possiamo uscire dal ciclo
                If nNextPos <= nBeginPos Then Exit While
                ' altrimenti continuiamo con la pagina successiva
                nBeginPos = nNextPos
            End While

            ' The unmanaged block is reused by every pass and freed once here.
            Marshal.FreeCoTaskMem(lParam)


            ' A call with a null lParam makes the control release the formatting data it cached
            ' during measurement.
            SendMessage(Me.AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, 0, IntPtr.Zero)
            g.ReleaseHdc(hdc)

        End Using
        ' A zero result cannot come back from this point, because non-empty text always enters the
        ' loop at least once.
        Return nPaginaTotale
    End Function
    ''' <summary>
    ''' Centres the text box horizontally like AggiornaLayoutFoglio, with the same 20 px minimum,
    ''' but leaves the ruler and preview alone.
    ''' </summary>
    Private Sub CentraFoglioAVideo()
        ' Calcola margine sinistro per centrare il foglio orizzontalmente
        Dim margineX As Integer = (SplitContainer1.Panel1.Width - AdvancedRichTextBoxn1.Width) / 2

        If margineX < 20 Then margineX = 20

        AdvancedRichTextBoxn1.Location = New Point(margineX, 10 + pnlRighello.Height)
    End Sub
    ''' <summary>
    ''' Moving the splitter changes the left panel's width, so the sheet is re-centred.
    ''' </summary>
    Private Sub SplitContainer1_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        AggiornaLayoutFoglio()
    End Sub
    ''' <summary>
    ''' Opens a file by its extension. .rtf files go through the RTF routines, which also read page
    ''' geometry and margins; any other extension is loaded as plain text. Any exception is reported
    ''' in a message box.
    ''' </summary>
    Private Sub ApriToolStripMenuIte_Click(sender As Object, e As EventArgs) Handles ApriToolStripMenuIte.Click
        OpenFileDialog1.Filter = "Rich Text Format (*.rtf)|*.rtf|File di testo (*.txt)|*.txt"
        OpenFileDialog1.Title = "Apri documento"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                Agg(OpenFileDialog1.FileName)
                ' The extension is lower-cased so that ".RTF" takes the same path as ".rtf".
                Dim estensione As String = Path.GetExtension(OpenFileDialog1.FileName).ToLower()
                If estensione = ".rtf" Then
                    ' Runs before fileaperto changes and before the RTF is read.
                    pulire()
                    fileaperto = OpenFileDialog1.FileName
                    LeggiGeometriaRTF(OpenFileDialog1.FileName)
                    ' Only the RTF path records fileaperto and reads geometry and margins; the
                    ' plain-text path keeps the previous fileaperto.
                    carica_margini(OpenFileDialog1.FileName)
                    Me.Text = titolo + " - " + OpenFileDialog1.FileName
                Else
                    pulire()
                    AdvancedRichTextBoxn1.LoadFile(OpenFileDialog1.FileName,
                                                   RichTextBoxStreamType.PlainText)
                    Me.Text = titolo + " - " + OpenFileDialog1.FileName
                End If

            Catch ex As Exception
                MessageBox.Show("Errore durante l'apertura del file: " & ex.Message, "Errore",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Saves .rtf and .doc through SalvaRtfConFormato, which writes RTF text with page size and
    ''' margins, and everything else as plain text. On success it clears SALVA and Modified and
    ''' shows the path in the title.
    ''' </summary>
    Private Sub SalvaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalvaToolStripMenuItem.Click
        SaveFileDialog1.Filter = "Rich Text Format (*.rtf)|*.rtf|File DOC (*.doc)|*.doc|File di testo (*.txt)|*.txt"
        SaveFileDialog1.Title = "Salva documento"
        ' When the current file still exists, the dialog opens on its folder with its name filled
        ' in.
        If File.Exists(fileaperto) Then
            Dim nome As String = Path.GetFileName(fileaperto)
            Dim percorso As String = Path.GetDirectoryName(fileaperto)
            SaveFileDialog1.InitialDirectory = percorso
            SaveFileDialog1.FileName = nome
        End If

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Dim estensione As String = Path.GetExtension(SaveFileDialog1.FileName).ToLower()
            Try
                ' A .doc file gets the same RTF content as .rtf.
                If estensione = ".rtf" Or estensione = ".doc" Then
                    SalvaRtfConFormato(AdvancedRichTextBoxn1, SaveFileDialog1.FileName)
                    ' Only RTF-style saves update fileaperto; a plain-text save leaves it pointing
                    ' at the previous file.
                    fileaperto = SaveFileDialog1.FileName
                Else
                    AdvancedRichTextBoxn1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.PlainText)
                End If
                MessageBox.Show("File salvato con successo!", "Salva", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                ' Both unsaved-change markers are cleared only after the write succeeds; a failed
                ' write leaves them as they were.
                SALVA = False
                AdvancedRichTextBoxn1.Modified = False
                Me.Text = titolo + " - " + SaveFileDialog1.FileName
            Catch ex As Exception
                MessageBox.Show("Errore durante il salvataggio: " & ex.Message, "Errore",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Writes the box's RTF to fil with page size, orientation and margins inserted after the RTF
    ''' header. Paper dimensions are in twips, chosen by indice (0, 1 or 2); any other indice leaves
    ''' both at 0.
    ''' </summary>
    Sub SalvaRtfConFormato(ByVal rtb As RichTextBox, ByVal fil As String)
        Dim largh, alt As Integer

        Select Case indice
            Case 0
                largh = 16838
                alt = 23811
            Case 1
                largh = 11907
                alt = 16840
            Case 2
                largh = 8391
                alt = 11906
        End Select
        ' Portrait uses the table values as written. Landscape swaps them and adds \lndscpsxn.
        Dim windowsWidth As Integer = largh
        Dim windowsHeight As Integer = alt
        Dim orizzontale As String = ""


        ' Orientation comes from PrintDocument1's Landscape setting; the layout changes the text
        ' box's height with the window, so its shape can't tell.
        If Not PrintDocument1.DefaultPageSettings.Landscape Then ' Verticale
            windowsWidth = largh
            windowsHeight = alt
        Else ' Orizzontale
            windowsWidth = alt
            windowsHeight = largh
            orizzontale = "\lndscpsxn"
        End If

        ' Crea la stringa di formattazione per margini e dimensioni
        Dim margini As String = "margl" + (numMargineSinistro.Value * 57).ToString() + "\margr" + (numMargineDestro.Value * 57).ToString() + "\margt" + (numMargineSuperiore.Value * 57).ToString() + "\margb" + (numMargineInferiore.Value * 57).ToString()
        Dim formatoRtf As String

        ' Example, indice 1, portrait, margins 15/15/20/20:
        ' "\paperw11907\paperh16840\margl855\margr855\margt1140\margb1140". mm × 57 gives
        ' approximate twips; 15 × 57 = 855.
        formatoRtf = String.Format("\paperw{0}\paperh{1}{2}\", windowsWidth, windowsHeight, orizzontale) + margini

        ' Inserisce paperw e paperh subito dopo {\rtf1 per rispettare la struttura del comando 
        Dim testo As String = rtb.Rtf
        ' String.Replace changes every "{\rtf1" in the text, not only the first one.
        Dim textoAggiornato As String = testo.Replace("{\rtf1", "{\rtf1" + formatoRtf)
        ' WriteAllText replaces any existing file.
        File.WriteAllText(fil, textoAggiornato)
    End Sub
    ''' <summary>
    ''' Toggles one style on the selection. If the selection already has the target style it is
    ''' removed with Xor; otherwise it is added with Or, and other styles are kept. Example:
    ''' Bold+Italic with target Italic becomes Bold.
    ''' </summary>
    Private Sub CambiaStileTesto(ByVal stileTarget As FontStyle)
        ' Selecting again makes Mono's SelectionFont read the selected text, not the text before it.
        AdvancedRichTextBoxn1.Select(AdvancedRichTextBoxn1.SelectionStart, AdvancedRichTextBoxn1.SelectionLength)
        ' SelectionFont is Nothing when the selection mixes fonts, and in that case nothing
        ' changes.
        If AdvancedRichTextBoxn1.SelectionFont IsNot Nothing Then
            Dim fontAttuale As Font = AdvancedRichTextBoxn1.SelectionFont
            Dim nuovoStile As FontStyle

            If (AdvancedRichTextBoxn1.SelectionFont.Italic And stileTarget = FontStyle.Italic) Then
                nuovoStile = fontAttuale.Style Xor FontStyle.Italic
            ElseIf (AdvancedRichTextBoxn1.SelectionFont.Bold And stileTarget = FontStyle.Bold) Then
                nuovoStile = fontAttuale.Style Xor FontStyle.Bold
            ElseIf (AdvancedRichTextBoxn1.SelectionFont.Underline And stileTarget = FontStyle.Underline) Then
                nuovoStile = fontAttuale.Style Xor FontStyle.Underline
            Else
                nuovoStile = fontAttuale.Style Or stileTarget
            End If
            ' A Font object is immutable, so a new one is built with the same family and size and
            ' the new style.
            AdvancedRichTextBoxn1.SelectionFont = New Font(fontAttuale.FontFamily, fontAttuale.Size, nuovoStile)
        End If
    End Sub
    Private Sub EsciToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EsciToolStripMenuItem.Click
        chiu()
    End Sub
    ''' <summary>
    ''' Asks for confirmation only while SALVA is set. Answering No cancels; otherwise the form
    ''' closes.
    ''' </summary>
    Private Sub chiu()
        If SALVA Then
            Dim app As DialogResult = MessageBox.Show("Vuoi chiudere senza salvare? Le modifiche non salvate andranno perse.",
                                          "Uscita Programma", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If app = DialogResult.No Then
                Exit Sub
            End If
        End If
        ' CHIUDI is cleared before Close is called.
        CHIUDI = False
        ' The End statement after Close ends the whole application at once.
        Me.Close()
        End
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        CambiaStileTesto(FontStyle.Bold)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        CambiaStileTesto(FontStyle.Italic)
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        CambiaStileTesto(FontStyle.Underline)
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ' When SelectionFont is Nothing (mixed fonts), the dialog keeps its previous font.
        If AdvancedRichTextBoxn1.SelectionFont IsNot Nothing Then
            FontDialog1.Font = AdvancedRichTextBoxn1.SelectionFont
        End If
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            AdvancedRichTextBoxn1.SelectionFont = FontDialog1.Font
        End If
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        ' The dialog opens on the selection's current colour, so cancelling changes nothing.
        ColorDialog1.Color = AdvancedRichTextBoxn1.SelectionColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            AdvancedRichTextBoxn1.SelectionColor = ColorDialog1.Color
        End If
    End Sub
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        AdvancedRichTextBoxn1.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        AdvancedRichTextBoxn1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        AdvancedRichTextBoxn1.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    Private Sub CopiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem.Click
        AdvancedRichTextBoxn1.Copy()
    End Sub

    Private Sub IncollaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncollaToolStripMenuItem.Click
        AdvancedRichTextBoxn1.Paste()
    End Sub

    Private Sub TagliaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TagliaToolStripMenuItem.Click
        AdvancedRichTextBoxn1.Cut()
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        AdvancedRichTextBoxn1.Copy()
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        AdvancedRichTextBoxn1.Paste()
    End Sub

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        AdvancedRichTextBoxn1.Cut()
    End Sub
    Private Sub AggiornaContatori()
        ' The trimmed text is used only for the empty check and the word split; the character
        ' count uses the untrimmed text.
        Dim testo As String = AdvancedRichTextBoxn1.Text.Trim()
        Dim nCaratteri As Integer = AdvancedRichTextBoxn1.Text.Length
        Dim nParole As Integer = 0

        If Not String.IsNullOrEmpty(testo) Then
            ' Words are runs between spaces, tabs, LF and CR, and empty entries are dropped.
            ' Example: "Ciao  mondo" + CR gives 2 words and 12 characters.
            Dim separatori() As Char = {" "c, ControlChars.Tab, ControlChars.Lf, ControlChars.Cr}
            Dim parole() As String = testo.Split(separatori, StringSplitOptions.RemoveEmptyEntries)
            nParole = parole.Length
        End If

        Dim paginaCorrente As Integer = 1
        ' A full page recount runs on every call, and AggiornaLayoutFoglio calls this on each
        ' resize.
        Dim nPagine As Integer = CalcolaPagine(paginaCorrente)
        ' Stored for the preview's mouse-wheel page label.
        PAGT = nPagine
        lblContatore.Text = $"Pagina {paginaCorrente} di {nPagine}  |  Parole: {nParole}  |  Caratteri: {nCaratteri}"
        CaricaMarginiAttualiInMillimetri()
    End Sub

    'ricerca/sostituisci

    Private Sub btnCerca_Click(sender As Object, e As EventArgs) Handles btnCerca.Click
        ' Finds the next match from ultimaPosizioneRicerca. Find with RichTextBoxFinds.None
        ' ignores case.
        Dim parolaDaCercare As String = txtCerca.Text
        If String.IsNullOrEmpty(parolaDaCercare) Then
            MessageBox.Show("Inserisci una parola da cercare.", "Attenzione", MessageBoxButtons.OK,
                            MessageBoxIcon.Warning)
            Exit Sub
        End If


        ' Find returns -1 when no match lies between the start index and the end of the text.
        Dim start As Integer = AdvancedRichTextBoxn1.Find(parolaDaCercare, ultimaPosizioneRicerca,
                                                          RichTextBoxFinds.None)
        If start <> -1 Then
            ' Evidenzia la parola trovata
            AdvancedRichTextBoxn1.Select(start, parolaDaCercare.Length)
            ' Focus makes the selected match visible in the box.
            AdvancedRichTextBoxn1.Focus()
            ' Aggiorna la posizione per la prossima ricerca
            ultimaPosizioneRicerca = start + parolaDaCercare.Length
        Else
            ' Se si arriva in fondo, ripristina la posizione iniziale e informa l'utente
            If ultimaPosizioneRicerca > 0 Then
                ' Reaching the end with an earlier start wraps around: the search restarts from 0
                ' with one more click.
                ultimaPosizioneRicerca = 0
                ' This recursion happens at most once, because the retry starts at 0 and so takes
                ' the message branch if it finds nothing.
                btnCerca.PerformClick()
            Else
                MessageBox.Show("Nessun riscontro trovato nel testo.", "Ricerca completata", MessageBoxButtons.OK,
                                MessageBoxIcon.Information)
                ' After a miss from position 0 the index stays at 0, so the next search also
                ' starts from the top.
                ultimaPosizioneRicerca = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Replaces only when the selection holds the search text, compared case-insensitively to match
    ''' Find, and then searches again from ultimaPosizioneRicerca.
    ''' </summary>
    Private Sub btnSostituisci_Click(sender As Object, e As EventArgs) Handles btnSostituisci.Click
        ' Se c'è una selezione corrispondente e si tratta della parola cercata (case-insensitive), esegui la sostituzione
        If AdvancedRichTextBoxn1.SelectedText.ToLower() = txtCerca.Text.ToLower() AndAlso
               Not String.IsNullOrEmpty(AdvancedRichTextBoxn1.SelectedText) Then
            AdvancedRichTextBoxn1.SelectedText = txtSostituisci.Text
        End If
        ' Dopo la sostituzione, effettua una nuova ricerca
        btnCerca.PerformClick()
    End Sub
    ''' <summary>
    ''' Clicking or moving the caret restarts searching from the caret. A selection made by Find has
    ''' a non-zero length, so it does not reset the index.
    ''' </summary>
    Private Sub AdvancedRichTextBoxn1_SelectionChanged(
       sender As Object,
       e As EventArgs) Handles AdvancedRichTextBoxn1.SelectionChanged
        If AdvancedRichTextBoxn1.SelectionLength = 0 Then
            ultimaPosizioneRicerca = AdvancedRichTextBoxn1.SelectionStart
        End If
    End Sub


    'stampa 
    Private Sub AnteprimaStampaToolStripMenuItem_Click(sender As Object,
                                                       e As EventArgs) Handles AnteprimaStampaToolStripMenuItem.Click
        'Stampa anteprima
        checkPrintIndex = 0
        ' Preview goes through PrintDocument1, so the same PrintPage handler renders the pages,
        ' starting from index 0.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.WindowState = FormWindowState.Maximized
        PrintPreviewDialog1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Printing starts from character 0 and runs only when the print dialog is confirmed;
    ''' exceptions are shown instead of raised.
    ''' </summary>
    Private Sub StampaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StampaToolStripMenuItem.Click
        Try
            checkPrintIndex = 0
            PrintDialog1.Document = PrintDocument1
            Dim res As DialogResult = PrintDialog1.ShowDialog()
            If res = DialogResult.OK Then
                PrintDocument1.Print()
            End If
        Catch ex As Exception
            MessageBox.Show("Errore: Stampare tramite Anteprima Stampa. " & ex.Message, "Stampa",
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Renders one page per call through EM_FORMATRANGE, from checkPrintIndex to as far as the page
    ''' allows. It sets HasMorePages while characters remain.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'margini 
        e.PageSettings.Margins.Left = margineSinistro
        e.PageSettings.Margins.Right = margineDestro
        e.PageSettings.Margins.Top = margineSuperiore
        e.PageSettings.Margins.Bottom = margineInferiore

        ' Calcola l'area di stampa
        Dim area As New RECT With {
            .Top = CInt(e.PageBounds.Top * 14.4),
            .Bottom = CInt(e.PageBounds.Bottom * 14.4),
            .Left = CInt(e.PageBounds.Left * 14.4),
            .Right = CInt(e.PageBounds.Right * 14.4)
        }
        ' Calcola l'area del testo
        Dim areaTesto As New RECT With {
            .Top = CInt(e.MarginBounds.Top * 14.4),
            .Bottom = CInt(e.MarginBounds.Bottom * 14.4),
            .Left = CInt(e.MarginBounds.Left * 14.4),
            .Right = CInt(e.MarginBounds.Right * 14.4)
        }
        ' The GDI handle must be released before the Graphics object is used again, which happens
        ' right after the message.
        Dim graphic As IntPtr = e.Graphics.GetHdc()

        ' Page and margin bounds are in hundredths of an inch; ×14.4 converts them to twips.
        Dim fmtRangeToPrint As New FORMATRANGE With {
           .chrg = New CHARRANGE With {
              .cpMax = AdvancedRichTextBoxn1.TextLength,
              .cpMin = checkPrintIndex},
           .hdc = graphic,
           .hdcTarget = graphic,
           .rc = areaTesto,
           .rcPage = area
        }
        Dim stopPoint As IntPtr = IntPtr.Zero
        ' invia il messaggio EM_FORMATRANGE
        Dim wpar As Integer = 1
        ' The structure is copied to unmanaged memory because the message takes a pointer, and the
        ' block is freed right after the call.
        Dim lParam As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(fmtRangeToPrint))
        Marshal.StructureToPtr(fmtRangeToPrint, lParam, False)
        ' wParam 1 makes the control draw the range, not just measure it. The return value is the
        ' first character that did not fit.
        stopPoint = SendMessage(AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, CInt(wpar), lParam)
        Marshal.FreeCoTaskMem(lParam)

        e.Graphics.ReleaseHdc(graphic)
        ' Example: 5000 characters with 2100 fitting on page 1: the index becomes 2100 and another
        ' page follows. When it reaches 5000 printing stops.
        checkPrintIndex = stopPoint.ToInt32()
        If (checkPrintIndex < AdvancedRichTextBoxn1.TextLength) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Reset so the next print or preview starts at the beginning.
            checkPrintIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Releases the formatting data the control cached while printing.
    ''' </summary>
    Private Sub PrintDocument1_EndPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.EndPrint
        SendMessage(AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, 1, IntPtr.Zero)
    End Sub


    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        'annulla

        If AdvancedRichTextBoxn1.CanUndo Then AdvancedRichTextBoxn1.Undo()
    End Sub

    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        'RIfai
        If AdvancedRichTextBoxn1.CanRedo Then AdvancedRichTextBoxn1.Redo()
    End Sub

    ''' <summary>
    ''' Asks for an image width in pixels, then lets the user pick and insert an image. An empty
    ''' answer, which includes Cancel, beeps and stops.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        Try
            Dim larghezzaTack As String
            larghezzaTack = InputBox("Inserisci larghezza immaggine 50-400:", "Dimensioni Immagine", "250")

            ' Verifica che sia stato inserito un numero valido
            If larghezzaTack = "" Then
                Beep()
                Exit Sub
            Else
                ' Val reads leading digits and gives 0 for non-numeric text, so "abc" is rejected
                ' and "300px" is accepted as 300.
                If (Val(larghezzaTack) < 50 Or Val(larghezzaTack) > 400) Then
                    MessageBox.Show("Valori non validi")
                    Exit Sub
                Else
                    ' The stored width is kept as the default for later inserts.
                    larghezzaTarget = Val(larghezzaTack)
                    ima()
                End If
            End If


        Catch ex As Exception
            MessageBox.Show("Errore durante l'operazione: " & ex.Message, "Errore",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Inserts by putting the scaled image on the clipboard and pasting it at the caret, so earlier
    ''' clipboard contents are replaced. The larghezzaTarget parameter hides the field of the same
    ''' name.
    ''' </summary>
    Private Sub InserisciImmagineInRichTextBox(ByVal percorsoFile As String,
                                             ByVal larghezzaTarget As Integer)
        ' Load, scale or clipboard failures are shown in a message box and nothing is inserted.
        Try
            ' Carica l'immagine originale
            Using immaginlue As Image = Image.FromFile(percorsoFile)
                ' Crea una versione ridimensionata dell'immagine
                Dim immagineRidimensionata As Image = RidimensionaImmaginePerLarghezza(immaginlue, larghezzaTarget)
                ' Copia l'immagine nella Clipboard
                Clipboard.SetImage(immagineRidimensionata)
                ' Incolla l'immagine nel RichTextBox
                AdvancedRichTextBoxn1.Paste()
                ' Rilascia le risorse
                immagineRidimensionata.Dispose()
            End Using

        Catch ex As Exception
            MessageBox.Show("Errore durante l'operazione: " & ex.Message, "Errore",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' The dialog lists png, jpg, jpeg and bmp files. Cancelling inserts nothing.
    ''' </summary>
    Private Sub ima()
        Using ofd As New OpenFileDialog()

            ofd.Filter = "Immagini (*.png;*.jpg;*.jpeg;*.bmp)|*.png;*.jpg;*.jpeg;*.bmp"
            ofd.Title = "Seleziona un'immagine da inserire"
            ofd.FileName = ""
            Try

                If ofd.ShowDialog() = DialogResult.OK Then
                    Dim percorsoFile As String = ofd.FileName
                    ' Inserisce l'immagine nel RichTextBox con la larghezza desiderata
                    InserisciImmagineInRichTextBox(ofd.FileName, larghezzaTarget)
                End If

            Catch ex As Exception
                MessageBox.Show("Errore durante l'inserimento dell'immagine: " & ex.Message, "Errore",
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Draws the ruler: grey bands for the margins, a baseline, and numbered ticks every centimetre
    ''' starting after the left margin.
    ''' </summary>
    Private Sub pnlRighello_Paint(sender As Object, e As PaintEventArgs) Handles pnlRighello.Paint
        Dim g As Graphics = e.Graphics

        ' Hundredths of an inch × 0.96 gives pixels at 96 DPI, matching the indents set by
        ' ApplicaMarginiAVideo; for example, 59.06 → 57.
        Dim pixMargSx = CInt(margineSinistro * 0.96)
        Dim pixMargDx = CInt(margineDestro * 0.96)

        Dim xFoglio = pixMargSx
        ' The printable strip ends where the right margin band starts.
        Dim xFinale = pnlRighello.Width - pixMargDx

        ' Disegno ombre
        Using brushOmbra As New SolidBrush(Color.LightGray)
            g.FillRectangle(brushOmbra, 0, 0, pixMargSx, pnlRighello.Height)
            ' The right band runs from xFinale to the panel's right edge.
            g.FillRectangle(brushOmbra, xFinale, 0, pixMargDx, pnlRighello.Height)
        End Using

        g.DrawLine(Pens.Black, 0, pnlRighello.Height - 1, pnlRighello.Width, pnlRighello.Height - 1)


        ' GRIGLIA (Ogni Centimetro)
        ' Partiamo dal primo cm dopo il margine sinistro
        Using fontRighello As New Font("Segoe UI", 7, FontStyle.Regular)
            ' Labels count centimetres from the left margin, not from the edge of the sheet.
            Dim cm As Integer = 1
            ' About 37.79 px per cm at 96 DPI (96 / 2.54).
            Dim passoCm As Double = 37.79
            ' Example: a 57 px margin puts the first tick at 94.79, which draws at 95, and the
            ' second at 133.
            Dim posX As Double = xFoglio + passoCm
            ' Ticks stop before the right margin band.
            While posX < xFinale
                g.DrawLine(Pens.DarkGray, CInt(posX), 15, CInt(posX), pnlRighello.Height - 1)
                ' The label sits 4 px left of its tick so that it is roughly centred on it.
                g.DrawString(cm.ToString(), fontRighello, Brushes.Black, CInt(posX) - 4, 2)
                cm += 1
                posX += passoCm
            End While
        End Using
    End Sub

End Class
