Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes
Imports System.Windows


Public Class Form3

    Private PAGN As Integer
    Private PAGT As Integer
    ''' <summary>
    ''' The fields below are the margins PrintPage writes onto each page, in hundredths of an inch.
    ''' </summary>
    Private larghezzaTarget As Integer
    Private chiudi As Boolean

    Private ultimaPosizioneRicerca As Integer = 0

    ' Dichiarazioni POSIZIONE STAMPA
    Private checkPrintIndex As Integer = 0

    ' --- Variabili per le Impostazioni (creiamo un oggetto PageSettings) ---
    Private impostazioniPagina As New PageSettings()
    Private margineSinistro As Integer = 50
    Private margineDestro As Integer = 50
    Private margineSuperiore As Integer = 100
    Private margineInferiore As Integer = 80


    'Dichiarazione di STAMPA CON CONVERSIONE IN MODO CHE L'ANTEPRIMA SIA FEDELE E IL FOGLIO INVARIATO, PER EVITARE CHE LO ZOOM AGISCA SUL MARGINE
    Private Const WM_USER As Integer = &H400
    ''' <summary>
    ''' WM_USER + 57 is 0x439.
    ''' </summary>
    Private Const EM_FORMATRANGE As Integer = WM_USER + 57


    <DllImport("user32.dll", EntryPoint:="SendMessageA")>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByVal lParam As IntPtr) As Integer
    End Function

    ' Prepara il motore di stampa (il foglio)
    Private WithEvents printDoc As New PrintDocument()

    ' Contiene il testo da stampare
    Private indice1 As Int32


    Public Sub New()

        ' Inizializzazione Componenti
        InitializeComponent()

    End Sub

    Private Sub Form3_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' 1. Inizializza elenco stampanti
        InizializzaElencoStampanti()

        ' 2. Inizializza elenco formati carta
        AggiornaFormatiCartaDisponibili()


        ' Clears the box and sets the preview document to Nothing, so Oriz below skips the preview
        ' refresh; MostraAnteprimaIntegrata at the end attaches the document once the file is
        ' loaded.
        pulire()

        ' Carica il file RTF in AdvancedRichTextBoxn1
        AdvancedRichTextBoxn1.LoadFile(directory.fpass, RichTextBoxStreamType.RichText)


        ' Valore riferito all'orientamento del foglio caricato dalla pagina iniziale
        Oriz()


        ' Set before AggiornaLayoutFoglio so the label shows page 1.
        PAGN = 1

        chiudi = True

        ' Assegna i margini delle impostazioni all'oggetto PrintDocument
        impostazioniPagina.Margins = New Margins(50, 50, 100, 80)
        PrintDocument1.DefaultPageSettings = impostazioniPagina

        ' 3. Applica margini a RichTextBox e aggiorna contatori
        AggiornaLayoutFoglio()


        PrintPreviewControl1.Select()

        ' Inizializzazione Stato RichTextBox in modo che sia inizializzata come salvata
        AdvancedRichTextBoxn1.Modified = False

        ' The box is pushed out of view rather than removed: EM_FORMATRANGE needs its window
        ' handle to measure and render the text.
        AdvancedRichTextBoxn1.Left = 200000

        ' 2. Iscrizione ascoltatore degli eventi della rotella del mouse in modo da farlo scorrere
        AddHandler PrintPreviewControl1.MouseWheel, AddressOf PrintPreviewControl2_MouseWheel

        ' Must come last: it resets checkPrintIndex and attaches PrintDocument1, which makes the
        ' preview run PrintPage from the first character.
        MostraAnteprimaIntegrata()


    End Sub

    ''' <summary>
    ''' A positive Delta means the wheel turned away from the user, which goes back a page.
    ''' StartPage is zero based, so the page shown to the user is StartPage + 1.
    ''' </summary>
    Private Sub PrintPreviewControl2_MouseWheel(sender As Object, e As MouseEventArgs)
        If e.Delta > 0 Then
            ' Rotella in su, vai alla pagina precedente, se possibile
            If PrintPreviewControl1.StartPage > 0 Then
                PrintPreviewControl1.StartPage -= 1
                PAGN = PrintPreviewControl1.StartPage + 1
                Label1.Text = "Pagina :" & PAGN.ToString() & "di " & PAGT.ToString
            End If
        Else
            ' Rotella in giù, vai alla pagina successiva
            PrintPreviewControl1.StartPage += 1
            PAGN = PrintPreviewControl1.StartPage + 1
            Label1.Text = "Pagina :" & PAGN.ToString() & "di " & PAGT.ToString
        End If

        ' Aggiorna l'anteprima con il nuovo scroll
        PrintPreviewControl1.Invalidate()
    End Sub

    Private Sub InizializzaElencoStampanti()
        ComboBox1.Items.Clear()
        For Each printerName As String In PrinterSettings.InstalledPrinters
            ComboBox1.Items.Add(printerName)
        Next

        ' A new PrinterSettings names the system default printer; if it is not in the list the
        ' first printer is used.
        If ComboBox1.Items.Count > 0 Then
            ' Imposta come predefinita la stampante di sistema
            Dim stampantePredefinita As New PrinterSettings()
            Dim defaultPrinterName As String = stampantePredefinita.PrinterName
            Dim defaultIndex As Integer = ComboBox1.Items.IndexOf(defaultPrinterName)

            If defaultIndex <> -1 Then
                ComboBox1.SelectedIndex = defaultIndex
            Else
                ComboBox1.SelectedIndex = 0
            End If
        Else
            MessageBox.Show("Nessuna stampante trovata sul sistema.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ' ===========================================================
    ' ANTEPRIMA INTEGRATA
    ' ===========================================================
    Private Sub MostraAnteprimaIntegrata()
        ' Reset stato di stampa
        checkPrintIndex = 0

        ' Assegna il documento allo screen E CONTROL DI ANTEPRIMA
        PrintPreviewControl1.Document = PrintDocument1

        ' Imposta visualizzazione e la configura
        PrintPreviewControl1.Rows = 1
        ' One page at a time, scaled to fit the control.
        PrintPreviewControl1.Columns = 1
        PrintPreviewControl1.AutoZoom = True

        ' Forza l'aggiornamento dell'anteprima
        PrintPreviewControl1.InvalidatePreview()
    End Sub

    Private Sub PrintPreviewControl1_MouseWheel(sender As Object, e As MouseEventArgs)
        If e.Delta > 0 Then
            ' Rotella in su, vai alla pagina precedente, se possibile
            If PrintPreviewControl1.StartPage > 0 Then
                PrintPreviewControl1.StartPage -= 1
                PAGN = PrintPreviewControl1.StartPage + 1
                Label1.Text = "Pagina :" & PAGN.ToString() & "di " & PAGT.ToString
            End If
        Else
            ' Rotella in giù, vai alla pagina successiva
            PrintPreviewControl1.StartPage += 1
            PAGN = PrintPreviewControl1.StartPage + 1
            Label1.Text = "Pagina :" & PAGN.ToString() & "di " & PAGT.ToString
        End If

        ' Aggiorna l'anteprima con il nuovo scroll
        PrintPreviewControl1.Invalidate()
    End Sub

    Private Sub Form3_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        PrintPreviewControl1.Top = 0
        PrintPreviewControl1.Height = Panel1.Height
        PrintPreviewControl1.Width = Panel1.Width - Panel2.Width
        ' Centres the preview in the space to the right of Panel2. With Panel1 1155 and Panel2 176
        ' the width is 979 and Left is 665.5 − 489.5 = 176.
        PrintPreviewControl1.Left = (Panel1.Width + Panel2.Width) / 2 - PrintPreviewControl1.Width / 2

        ' Aggiorna ApplicaMarginiVideo e Contatori
        AggiornaLayoutFoglio()
    End Sub

    ''' <summary>
    ''' Margins go first because the page count depends on the wrap width they set.
    ''' </summary>
    Private Sub AggiornaLayoutFoglio()
        ApplicaMarginiAVideo()
        AggiornaContatori()
    End Sub

    Private Sub ApplicaMarginiAVideo()
        ' Margins are in hundredths of an inch; 0.96 turns them into pixels at 96 pixels per inch,
        ' so a 50 margin becomes 48 pixels.
        Dim margineSx As Integer = impostazioniPagina.Margins.Left * 0.96
        Dim margineDx As Integer = impostazioniPagina.Margins.Right * 0.96


        ' Applica i margini a tutto il testo (lo applica al richtextbox che funge come contenitore per il testo da stampare)
        AdvancedRichTextBoxn1.SelectAll()
        AdvancedRichTextBoxn1.SelectionIndent = margineSx
        AdvancedRichTextBoxn1.SelectionRightIndent = margineDx
        ' RightMargin is the wrap width in pixels, so it has to be recomputed whenever the box
        ' width changes, as the orientation handlers do.
        AdvancedRichTextBoxn1.RightMargin = AdvancedRichTextBoxn1.Width - margineDx

        ' Deseleziona tutto
        AdvancedRichTextBoxn1.SelectionLength = 0

        ' Leaves the caret at 0, which CalcolaPagine reads as the current position, so the current
        ' page it reports starts at 1.
        AdvancedRichTextBoxn1.SelectionStart = 0
    End Sub

    <StructLayout(LayoutKind.Sequential)>
    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Private Structure CHARRANGE
        Public cpMin As Integer
        Public cpMax As Integer
    End Structure

    ''' <summary>
    ''' Field order and types follow the Win32 FORMATRANGE layout, since the structure is copied
    ''' byte for byte into unmanaged memory.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure FORMATRANGE
        Public hdc As IntPtr
        Public hdcTarget As IntPtr
        Public rc As RECT
        Public rcPage As RECT
        Public chrg As CHARRANGE
    End Structure

    Private Function CalcolaPagine(ByRef paginaCorrente As Integer) As Integer
        Dim totalPagine As Integer = 0
        paginaCorrente = 1

        ' Se l'utente sta scrivendo, ritorna una pagina
        If (AdvancedRichTextBoxn1.TextLength = 0) Then
            paginaCorrente = 1
            Return 1
        End If

        Using g As Graphics = AdvancedRichTextBoxn1.CreateGraphics()
            Dim hdc As IntPtr = g.GetHdc()


            ' Dentro il RichTextBox "conta pagine", deve esistere un percorso di disegno della pagina e dei confini del testo


            Dim pagina As RECT
            pagina.Top = 0
            pagina.Left = 0

            ' Hundredths of an inch to twips (1440 per inch): 100 × 14.4 = 1440. An 827-wide sheet
            ' gives 11909 twips after rounding into the Integer field.
            ' PaperSize keeps its portrait sides; in landscape the sheet is turned, as in PrintPage.
            Dim larghezzaFoglio As Integer = If(impostazioniPagina.Landscape, impostazioniPagina.PaperSize.Height, impostazioniPagina.PaperSize.Width)
            Dim altezzaFoglio As Integer = If(impostazioniPagina.Landscape, impostazioniPagina.PaperSize.Width, impostazioniPagina.PaperSize.Height)
            pagina.Bottom = altezzaFoglio * 14.4
            pagina.Right = larghezzaFoglio * 14.4

            ' The text area is the sheet minus the margins, in twips, and must match what
            ' PrintPage uses or the page count and the preview will disagree.
            Dim confinit As RECT   ' (confinit = margini al netto del testo di intestazione)
            confinit.Top = impostazioniPagina.Margins.Top * 14.4
            confinit.Left = impostazioniPagina.Margins.Left * 14.4
            confinit.Bottom = (altezzaFoglio - impostazioniPagina.Margins.Bottom) * 14.4
            confinit.Right = (larghezzaFoglio - impostazioniPagina.Margins.Right) * 14.4

            Dim fr As FORMATRANGE
            fr.hdc = hdc
            ' The same screen device context is used for measuring and for the layout target, so
            ' no printer is needed to count pages.
            fr.hdcTarget = hdc
            fr.rc = confinit
            fr.rcPage = pagina

            ' Itera per calcolare le pagine e trova la pagina in cui ci si trova
            Dim firstPosition As Integer = 0
            Dim currentPosition As Integer = AdvancedRichTextBoxn1.SelectionStart


            ' One buffer serves every pass; the structure holds only handles and integers, so it
            ' is overwritten without freeing old contents.
            Dim lParam As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(fr))
            While firstPosition < AdvancedRichTextBoxn1.TextLength
                totalPagine += 1

                ' Keeps the last page whose first character is at or before the caret, which is
                ' the page holding the caret.
                If currentPosition >= firstPosition Then
                    paginaCorrente = totalPagine
                End If

                fr.chrg.cpMin = firstPosition
                fr.chrg.cpMax = AdvancedRichTextBoxn1.TextLength
                Marshal.StructureToPtr(fr, lParam, False)

                ' With wParam 0 the control only measures; it returns the index of the first
                ' character that did not fit on the page.
                Dim results As Integer = SendMessage(AdvancedRichTextBoxn1.Handle,
                                             EM_FORMATRANGE,
                                             0, lParam)

                ' If no character fits, the index does not advance; leaving here stops an endless
                ' loop.
                If results <= firstPosition Then
                    Exit While
                End If

                firstPosition = results
            End While

            ' Libera l'area di memoria dichiarata con la AllocCoTaskMem e svuota la cache di formattazione
            Marshal.FreeCoTaskMem(lParam)
            ' A null lParam makes the control drop the formatting data it cached during measuring.
            SendMessage(AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, 0, IntPtr.Zero)
            g.ReleaseHdc(hdc)

        End Using

        Return totalPagine
    End Function

    Private Sub AggiornaContatori()
        ' Testo pulito per contare le parole
        Dim testoPulito As String = AdvancedRichTextBoxn1.Text.Trim()
        Dim totaleparole As Integer = 0

        ' Ricava le parole
        If Not String.IsNullOrEmpty(testoPulito) Then
            Dim paroleTotali() As String = testoPulito.Split(New Char() {" "c, vbTab, vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
            totaleparole = paroleTotali.Length
        End If


        Dim paginecorr As Integer = 1
        Dim totale As Integer = CalcolaPagine(paginecorr)
        ' mostra il risultato
        PAGT = totale
        Label1.Text = "Pagina : " & PAGN.ToString & " di " & PAGT.ToString

    End Sub

    ''' <summary>
    ''' Renders one page per call, continuing from checkPrintIndex, and sets HasMorePages until the
    ''' whole text is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' 1. IMPOSTA I MARGINI DEL FOGLIO con quelli a video
        e.PageSettings.Margins.Left = margineSinistro
        e.PageSettings.Margins.Right = margineDestro
        e.PageSettings.Margins.Top = margineSuperiore
        e.PageSettings.Margins.Bottom = margineInferiore


        ' Percorso della pagina che corrisponde con il foglio dichiarato prima nella CalcolaPagine
        Dim pagina As RECT
        ' rcPage is the whole sheet and rc the margin area, both in twips, as in CalcolaPagine.
        pagina.Top = e.PageBounds.Top * 14.4
        pagina.Bottom = e.PageBounds.Bottom * 14.4
        pagina.Left = e.PageBounds.Left * 14.4
        pagina.Right = e.PageBounds.Right * 14.4


        ' Percorso dei confini del testo del foglio: bordi del foglio + margini stabiliti sul foglio = area di disegno del testo
        Dim confinit As RECT

        'Margini impostati del foglio convertiti da centesimi di pollice in twip (1 centesimo di pollice = 14.4 twip)
        confinit.Top = e.MarginBounds.Top * 14.4
        confinit.Bottom = e.MarginBounds.Bottom * 14.4
        confinit.Left = e.MarginBounds.Left * 14.4
        confinit.Right = e.MarginBounds.Right * 14.4

        Dim hdc As IntPtr = e.Graphics.GetHdc()

        Dim pagine As New FORMATRANGE
        pagine.chrg.cpMax = AdvancedRichTextBoxn1.TextLength
        pagine.chrg.cpMin = checkPrintIndex
        pagine.hdc = hdc
        pagine.hdcTarget = hdc
        pagine.rc = confinit
        pagine.rcPage = pagina


        Dim res As IntPtr = IntPtr.Zero

        ' wParam 1 makes the control draw the text onto the page's device context, not just
        ' measure it.
        Dim wParam As Int32 = 1
        Dim lParam As IntPtr = Marshal.AllocCoTaskMem(Marshal.SizeOf(pagine))

        Marshal.StructureToPtr(pagine, lParam, False)
        res = SendMessage(AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, wParam, lParam)
        Marshal.FreeCoTaskMem(lParam)

        e.Graphics.ReleaseHdc(hdc)
        checkPrintIndex = res.ToInt32()

        If checkPrintIndex < AdvancedRichTextBoxn1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
            ' Reset so the next preview or printout starts again from the first character.
            checkPrintIndex = 0
        End If

    End Sub

    ' evento di richiamo del messaggio EM_FORMATRANGE mediante costante che culmina la stampa, pulendo il buffer tramite lParam zero
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.EndPrint
        ' A null lParam frees the control's cached formatting once the run ends.
        Dim wParam As Int32 = 1
        SendMessage(AdvancedRichTextBoxn1.Handle, EM_FORMATRANGE, wParam, IntPtr.Zero)
    End Sub

    Private Sub Form3_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        elimina()
    End Sub

    Private Sub pulire()
        AdvancedRichTextBoxn1.Clear()

        ' Svuota la cronologia del testo RTF (Undo/Redo)
        AdvancedRichTextBoxn1.ClearUndo()

        'Imposta font iniziale del testo
        AdvancedRichTextBoxn1.Font = New Font("Microsoft Sans Serif", 11, FontStyle.Regular)

        AdvancedRichTextBoxn1.SelectionColor = Color.Black

        PrintPreviewControl1.Document = Nothing

        impostazioniPagina.Margins = New Margins(50, 50, 100, 80)
        PrintDocument1.DefaultPageSettings = impostazioniPagina
        AggiornaLayoutFoglio()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        elimina()
        chiudi = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' Errors are swallowed so a locked or missing file never stops the form from closing. Clicking
    ''' Button1 also runs this again on FormClosing, when the files are already gone.
    ''' </summary>
    Private Sub elimina()
        Dim fileToDelete As String = directory.fpass

        ' Verifica l'esistenza del file
        If IO.File.Exists(fileToDelete) Then
            Try
                ' Tentativo di cancellazione del file
                IO.File.Delete(fileToDelete)

            Catch ex As Exception
                ' Many exceptions can occur (UnauthorizedAccessException, IOException, etc.)
            End Try
        Else
            'File does not exist, likely failure in the saving process
        End If

        If IO.File.Exists(directory.NOME_PDF) Then
            Try
                ' Tentativo di cancellazione del file
                IO.File.Delete(directory.NOME_PDF)

            Catch ex As Exception
                ' Many exceptions can occur (UnauthorizedAccessException, IOException, etc.)
            End Try
        Else
            'File does not exist, likely failure in the saving process
        End If
    End Sub

    ''' <summary>
    ''' Settings chosen in the dialog go onto the same document the preview uses, and printing
    ''' starts from the first character because checkPrintIndex is 0 after each completed run.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If PrintPreviewControl1.Document IsNot Nothing Then
            Dim dlg As New PrintDialog()
            dlg.Document = PrintPreviewControl1.Document
            If dlg.ShowDialog() = DialogResult.OK Then
                PrintPreviewControl1.Document.Print()
            End If
        Else
            MessageBox.Show("Nessun documento da stampare.", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        PrintPreviewControl1.StartPage += 1
        PAGN = PrintPreviewControl1.StartPage + 1
        Label1.Text = "Pagina : " & PAGN.ToString() & " di " & PAGT.ToString
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If PrintPreviewControl1.StartPage > 0 Then
            PrintPreviewControl1.StartPage -= 1
            PAGN = PrintPreviewControl1.StartPage + 1
            Label1.Text = "Pagina : " & PAGN.ToString() & " di " & PAGT.ToString
        End If
    End Sub

    ''' <summary>
    ''' Swapping the box to 1100 × 800 changes the wrap width, so AggiornaLayoutFoglio must run
    ''' after it to redo margins and page count.
    ''' </summary>
    Private Sub OrizzontaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OrizzontaleToolStripMenuItem.Click


        ' 1. Recupera l'impostazione corrente
        Dim orizzontaleAttuale As Boolean = PrintDocument1.DefaultPageSettings.Landscape

        ' 2. Inverti lo stato e imposta la nuova orientazione
        If orizzontaleAttuale Then
            ' Se è Landscape (vero), impostalo su Portrait (falso)
            PrintDocument1.DefaultPageSettings.Landscape = False
            AdvancedRichTextBoxn1.Width = 800
            AdvancedRichTextBoxn1.Height = 1100
            OrizzontaleToolStripMenuItem.Text = "Imposta Orizzontale (Landscape)"
            MessageBox.Show("Orientamento impostato su: Verticale (Portrait)")
        Else
            ' Se è Portrait (falso), impostalo su Landscape (vero)
            PrintDocument1.DefaultPageSettings.Landscape = True
            AdvancedRichTextBoxn1.Width = 1100
            AdvancedRichTextBoxn1.Height = 800
            OrizzontaleToolStripMenuItem.Text = "Imposta Verticale (Portrait)"
            MessageBox.Show("Orientamento impostato su: Orizzontale (Landscape)")
        End If

        If IsNothing(PrintPreviewControl1.Document) Then

        Else
            ' L'area di anteprima va aggiornata tramite Document
            MostraAnteprimaIntegrata()
        End If


        AggiornaLayoutFoglio()

    End Sub

    Private Sub Oriz()
        ' Orientation comes from the value held in directory when the form opens.
        PrintDocument1.DefaultPageSettings.Landscape = directory.oriente

        If directory.oriente = False Then
            ' Impostalo su Portrait (falso)
            PrintDocument1.DefaultPageSettings.Landscape = False
            AdvancedRichTextBoxn1.Width = 800
            AdvancedRichTextBoxn1.Height = 1100
            OrizzontaleToolStripMenuItem.Text = "Imposta Orizzontale (Landscape)"
        Else
            ' Impostalo su Landscape (vero)
            PrintDocument1.DefaultPageSettings.Landscape = True
            AdvancedRichTextBoxn1.Width = 1100
            AdvancedRichTextBoxn1.Height = 800
            OrizzontaleToolStripMenuItem.Text = "Imposta Verticale (Portrait)"
        End If

        If IsNothing(PrintPreviewControl1.Document) Then

        Else
            ' L'area di anteprima va aggiornata tramite Document
            MostraAnteprimaIntegrata()
        End If


        AggiornaLayoutFoglio()

    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click

        ' Configura la finestra di dialogo per salvare le immagini
        SaveFileDialog1.Filter = "Immagine Format PNG (*.png)|*.png|File Immagine jpg (*.jpg)|*.jpg|Immagine Format BMP (*.bmp)|*.bmp"
        SaveFileDialog1.Title = "Salva Immagine"

        ' Verifica che l'utente stia selezionando una directory e il nome del file
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Effettua lo screenshot e salva
                Dim pathDestinazione As String = SaveFileDialog1.FileName
                IMMAGINE.CatturaEAsportaPaginaPura(PrintPreviewControl1, pathDestinazione)
            Catch ex As Exception
                MessageBox.Show("Errore durante il salvataggio: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Try
            ' Effettua lo screenshot e salva
            IMMAGINE.CatturaEAsportaPaginaPura(PrintPreviewControl1, directory.NOME_PDF)
            ' The image just written at directory.NOME_PDF is the file handed on; Shell does not
            ' wait, and elimina deletes that file when the form closes.
            Shell("PDF TorsaLor.exe", AppWinStyle.NormalNoFocus)
        Catch ex As Exception
            MessageBox.Show("Errore durante il salvataggio: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    Private Sub InfoFileRTFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoFileRTFToolStripMenuItem.Click

        ' The placeholder is stored back into directory.MESS, so it stays for later calls.
        If directory.MESS = "" Then
            directory.MESS = "Nessuna informazione da mostrare"
        End If
        MessageBox.Show(Me, directory.MESS, "Informazioni File RTF", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub


    ''' <summary>
    ''' While the handler is removed, setting SelectedIndex here does not apply a paper size or
    ''' rebuild the preview.
    ''' </summary>
    Private Sub AggiornaFormatiCartaDisponibili()
        ' 1. Rimuovi l'handler temporaneamente per evitare eventi indesiderati durante il popolamento
        RemoveHandler cmbFormatoCarta.SelectedIndexChanged, AddressOf cmbFormatoCarta_SelectedIndexChanged

        cmbFormatoCarta.Items.Clear()

        ' Variabili per tenere traccia del formato predefinito
        Dim bestMatchIndex As Integer = 0
        Dim foundPreferred As Boolean = False

        ' --- FASE 1: Tenta di trovare formati comuni per lo schermo/visualizzazione ---
        For Each pSize As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
            ' Accetta solo formati standard (A4, A5, Letter, A3)
            If (pSize.Kind = PaperKind.A4 OrElse pSize.Kind = PaperKind.A5 OrElse pSize.Kind = PaperKind.Letter) OrElse (pSize.Kind = PaperKind.A3) Then

                ' The PaperSize object itself is stored, which the selection handler relies on
                ' when casting SelectedItem back.
                cmbFormatoCarta.Items.Add(pSize)

                ' Controlla se questo è il formato predefinito corrente del DefaultPageSettings
                If pSize.Kind = PrintDocument1.DefaultPageSettings.PaperSize.Kind Then
                    ' When several sizes share the default kind, the last one listed is selected.
                    bestMatchIndex = cmbFormatoCarta.Items.Count - 1
                    foundPreferred = True
                End If

            End If
        Next

        ' --- FASE 2: Caricamento di Riserva (Se Fase 1 ha dato zero elementi) ---
        If cmbFormatoCarta.Items.Count = 0 Then
            For Each pSize As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                cmbFormatoCarta.Items.Add(pSize)
            Next

        End If

        ' --- FASE 3: Impostazione dell'indice iniziale ---
        If cmbFormatoCarta.Items.Count > 0 Then
            If foundPreferred Then
                cmbFormatoCarta.SelectedIndex = bestMatchIndex ' Seleziona il formato predefinito nella ComboBox
            Else
                cmbFormatoCarta.SelectedIndex = 0 ' Seleziona il primo elemento disponibile
            End If

        End If

        ' 2. Aggiungi nuovamente l'handler perché abbia effetto  all'avvio modificando pagina del documento che era già impostata
        AddHandler cmbFormatoCarta.SelectedIndexChanged, AddressOf cmbFormatoCarta_SelectedIndexChanged
    End Sub


    Private Sub cmbFormatoCarta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFormatoCarta.SelectedIndexChanged

        ' SelectedIndex is -1 after Items.Clear, when there is nothing to apply.
        If cmbFormatoCarta.SelectedIndex <> -1 Then
            ' 1. Recupera l'oggetto PaperSize completo dall'elemento selezionato
            Dim selectedPaperSize As PaperSize = DirectCast(cmbFormatoCarta.SelectedItem, PaperSize)

            ' 2. Aggiorna l'oggetto PageSettings (e quindi PrintDocument1 per le stampe ecc..)
            PrintDocument1.DefaultPageSettings.PaperSize = selectedPaperSize

            indice1 = cmbFormatoCarta.SelectedIndex


            ' 3. Aggiorna l'anteprima di stampa (il componente PrintPreviewControl)
            AggiornaAnteprimaStampa()
            AggiornaContatori()
        End If
    End Sub


    ''' <summary>
    ''' Without the reset the preview would start at the character where the last run stopped.
    ''' </summary>
    Private Sub AggiornaAnteprimaStampa()


        ' Assicurati che l'anteprima sia inizializzata prima di aggiornarla
        If PrintPreviewControl1.Document IsNot Nothing Then

            ' Azzera l'indice di stampa per far iniziare la stampa e l'anteprima dall'inizio del documento
            checkPrintIndex = 0

            ' Forza l'aggiornamento dell'anteprima
            PrintPreviewControl1.InvalidatePreview()
        End If
    End Sub


End Class
