' Handles the editor's document formats: tracking unsaved edits, saving a selection or a preview
' image, writing and reading RTF page geometry, DOC/DOCX import and export, and margin loading.
' LeggiGeometriaRTF parses \paperw and \paperh from the raw file text, picks a paper-size index
' and editor shape, and stores a summary in MESS before loading the file into
' AdvancedRichTextBoxn1. The INFO menu later shows MESS. SALVA is recomputed on every text change,
' and apri_nuovo consults it before discarding the current document. carica_margini pushes read
' margins into the numeric controls and PrintDocument1, then refreshes the preview, the on-screen
' margins and the ruler.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Richiesto da Progettazione Windows Form

    Private Sub AdvancedRichTextBoxn1_TextChanged(sender As Object, e As EventArgs) Handles AdvancedRichTextBoxn1.TextChanged

        ' With no selection, the caret position becomes the stored search start. An active
        ' selection leaves the stored position alone.
        If AdvancedRichTextBoxn1.SelectionLength = 0 Then
            ultimaPosizioneRicerca = AdvancedRichTextBoxn1.SelectionStart
        End If

        ' SALVA is cleared first and set again only when the control reports an edit and still
        ' holds text, so emptying the box counts as nothing to save. ToolStripButton20 is touched
        ' only inside that branch; otherwise it keeps its previous state.
        SALVA = False

        If AdvancedRichTextBoxn1.Modified = True And String.IsNullOrEmpty(AdvancedRichTextBoxn1.Text) = False Then
            SALVA = True

            ' The button is enabled only while a preview document exists and the preview control
            ' is visible.
            If PrintPreviewControl1.Document IsNot Nothing AndAlso PrintPreviewControl1.Visible = True Then
                ToolStripButton20.Enabled = True
            Else
                ToolStripButton20.Enabled = False ' Disabilita se non è visibile
            End If
        End If

    End Sub

    Private Sub ToolStripButton21_Click(sender As Object, e As EventArgs) Handles ToolStripButton21.Click

        ' FilterIndex is not read afterwards; only the chosen FileName is passed on.
        SaveFileDialog2.Filter = "Immagine Format PNG (*.png)|*.png|File Immagine jpg (*.jpg)|*.jpg|Immagine Format BMP (*.bmp)|*.bmp"
        SaveFileDialog2.Title = "Salva Immagine"
        If SaveFileDialog2.ShowDialog() = DialogResult.OK Then
            Try
                Dim percorsoFilePerSalvataggio As String = SaveFileDialog2.FileName

                ' Any exception from the capture or the write is caught below and shown in a
                ' message box instead of ending the click.
                CatturaEAsportaPaginaPura(PrintPreviewControl1, percorsoFilePerSalvataggio)

            Catch ex As Exception
                MessageBox.Show("Errore durante il salvataggio: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    'SALVATAGGIO DI UNA FRAZIONE

    Private Sub btnsel_Click(sender As Object, e As EventArgs) Handles btnsel.Click

        ' SelectedText is only the emptiness check; SelectedRtf is what gets written, so the
        ' selection keeps its formatting.
        If String.IsNullOrEmpty(AdvancedRichTextBoxn1.SelectedText) Then
            MsgBox("Per favore, seleziona prima il testo da salvare.", MsgBoxStyle.Exclamation, "Nessuna selezione")
            Return
        End If

        ' esegui_dir runs before fpass is opened, and an exception inside it is not covered by the
        ' Try below.
        esegui_dir()

        Try

            ' A StreamWriter built from a path creates or overwrites the file. Using closes it
            ' before Form3 appears, and Form3 opens only after the write succeeded.
            Using sw As New StreamWriter(fpass)
                sw.Write(AdvancedRichTextBoxn1.SelectedRtf)
            End Using
            Form3.ShowDialog()

        Catch ex As Exception
            MsgBox("Errore durante il salvataggio: " & ex.Message, MsgBoxStyle.Critical, "Errore")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the whole control content as RTF with a page-size block and 1417-twip margins (1417 /
    ''' 567 ≈ 2.5 cm) added. Landscape or portrait is taken from PrintDocument1, whatever the method
    ''' name says.
    ''' </summary>
    Sub SalvaRtfOrizzontaleA4(rtb As RichTextBox, percorsoFile As String)
        ' Ottieni il testo RTF originale
        Dim rtfContent As String = rtb.Rtf

        ' Determina la geometria della pagina dalle PrintDocument settings
        Dim geometria As String
        Dim isLandscape As Boolean = PrintDocument1.DefaultPageSettings.Landscape

        If isLandscape Then
            ' Definisci il codice geometrico per il formato orizzontale
            geometria = "\landscape\paperw16838\paperh11906\margl1417\margr1417\margt1417\margb1417 "
        Else
            ' Definisci il codice geometrico per il formato verticale
            geometria = "\Portrait\paperw11906\paperh16838\margl1417\margr1417\margt1417\margb1417 "
        End If

        ' The geometry is inserted at index 6, the length of "{\rtf1", so it follows the header
        ' directly. The trailing space ends the last control word, \margb1417, before the original
        ' content resumes.
        ' Salva il file RTF con la nuova geometria
        If rtfContent.StartsWith("{\rtf1") Then
            ' Inserisci il codice geometrico subito dopo {\rtf1
            Dim risultatoFinale As String = rtfContent.Insert(6, geometria)
            ' Encoding.ASCII writes any character above 127 as '?'. The RichTextBox's RTF output
            ' normally escapes non-ASCII text, so this rarely applies.
            System.IO.File.WriteAllText(percorsoFile, risultatoFinale, System.Text.Encoding.ASCII)
        Else
            ' Se non è un RTF valido, salva normalmente
            rtb.SaveFile(percorsoFile, RichTextBoxStreamType.RichText)
        End If

    End Sub

    ''' <summary>
    ''' Reads the page size from the RTF text, maps it to a paper-size index and an editor shape,
    ''' stores a summary in MESS, and loads the file. Any read, parse or index error ends in one
    ''' message box.
    ''' </summary>
    Sub LeggiGeometriaRTF(filertf As String)
        Try
            ' Legge la geometria della pagina dal file RTF
            Dim rtfContent As String = System.IO.File.ReadAllText(filertf)

            ' Estrae larghezza e altezza della pagina
            Dim paperwMatch As Match = System.Text.RegularExpressions.Regex.Match(rtfContent, "\\paperw(\d+)")
            ' Regex.Match returns only the first occurrence, so a file with several sections
            ' reports the first size it declares.
            Dim paperhMatch As Match = System.Text.RegularExpressions.Regex.Match(rtfContent, "\\paperh(\d+)")
            ' The summary takes its orientation from the keyword alone. The editor shape below is
            ' decided separately, by comparing width with height.
            Dim isLandscape As Boolean = rtfContent.Contains("\lndscpsxn") OrElse rtfContent.Contains("\landscape") ' Controllo orientamento

            ' Calcola dimensioni della pagina in twips
            Dim paperWidth As Integer = 11906 ' Formato A4 verticale come default
            ' These defaults stand when the file declares no size, which gives index 1 and a
            ' portrait editor.
            Dim paperHeight As Integer = 16838

            If paperwMatch.Success Then
                ' Integer.Parse throws on a digit run too long for Integer. The Catch then reports
                ' it, and nothing below runs.
                paperWidth = Integer.Parse(paperwMatch.Groups(1).Value)
            End If

            If paperhMatch.Success Then
                paperHeight = Integer.Parse(paperhMatch.Groups(1).Value)
            End If

            ' Each pair is accepted in both orders, so orientation never changes the index. A pair
            ' not in the table keeps index 1.
            indice = 1

            If paperWidth = 11906 And paperHeight = 8391 Then indice = 2
            If paperWidth = 8391 And paperHeight = 11906 Then indice = 2

            If paperWidth = 11906 And paperHeight = 16838 Then indice = 1
            If paperWidth = 16838 And paperHeight = 11906 Then indice = 1

            If paperWidth = 16838 And paperHeight = 23811 Then indice = 0
            If paperWidth = 23811 And paperHeight = 16838 Then indice = 0

            ' cmbFormatoCarta must hold at least three items, or this assignment throws and the
            ' file is never loaded.
            cmbFormatoCarta.SelectedIndex = indice

            ' Converti twips in cm (1 cm = 567 twips)
            Dim larghezzaCM As Double = Math.Round(paperWidth / 567.0, 2)
            ' At 567 twips per cm, 11906 gives 21.0 and 16838 gives 29.7 after rounding (20.998
            ' and 29.697 unrounded).
            Dim altezzaCM As Double = Math.Round(paperHeight / 567.0, 2)

            ' Determina orientamento
            Dim orie As String = If(isLandscape, "Orizzontale (Landscape)", "Verticale (Portrait)")
            ' This passes the landscape keyword, not width > height. A4 portrait numbers with the
            ' flag set become 29.7 x 21 after the swap, and that pair matches nothing.
            Dim formatoNome As String = RilevaFormatoCarta(larghezzaCM, altezzaCM, isLandscape)

            ' Mostra le informazioni
            Dim infoText As String = "Dati Geometria File RTF:" & Environment.NewLine &
                                     $"Larghezza: {larghezzaCM} cm ({paperWidth} twips)" & Environment.NewLine &
                                     $"Altezza: {altezzaCM} cm ({paperHeight} twips)" & Environment.NewLine &
                                     $"Orientamento: {orie}" & Environment.NewLine &
                                     $"Formato stimato: {formatoNome}"

            ' MESS outlives this call and is shown by the INFO menu item enabled next.
            MESS = infoText

            INFODocumentoToolStripMenuItem1.Enabled = True
            InfoMarginiToolStripMenuItem.Enabled = True

            Dim orizzontaleR As Boolean

            ' Equal width and height count as portrait.
            If paperWidth > paperHeight Then
                orizzontaleR = True
            Else
                orizzontaleR = False
            End If

            If orizzontaleR Then
                ' Landscape swaps the 800 x 1100 editor size to 1100 x 800.
                AdvancedRichTextBoxn1.Width = 1100
                AdvancedRichTextBoxn1.Height = 800

            Else
                AdvancedRichTextBoxn1.Width = 800
                AdvancedRichTextBoxn1.Height = 1100

            End If


            ' Setting PrintDocument1's orientation from the measured sizes means a later
            ' SalvaRtfOrizzontaleA4 writes the matching geometry block.
            PrintDocument1.DefaultPageSettings.Landscape = orizzontaleR

            ' The file is read a second time here, through the control's RTF parser, after the
            ' geometry has been taken from its raw text.
            AdvancedRichTextBoxn1.LoadFile(filertf, RichTextBoxStreamType.RichText)

            oriente = orizzontaleR

            ' The same orientation is kept in oriente and passed to leggi_orie, with height before
            ' width.
            leggi_orie(orizzontaleR, AdvancedRichTextBoxn1.Height, AdvancedRichTextBoxn1.Width, filertf)
        Catch ex As Exception
            MessageBox.Show(String.Format("Errore durante la lettura del file: {0}", ex.Message), "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks the sizes in this order, and the first one within 0.5 cm on both sides wins. For
    ''' example, 21.0 x 29.7 gives A4, 14.8 x 21.0 gives A5 and 29.7 x 42.0 gives A3. With
    ''' orizzontale set, the values are swapped first, so 29.7 x 21.0 is still read as A4.
    ''' </summary>
    Private Function RilevaFormatoCarta(w As Double, h As Double, orizzontale As Boolean) As String

        ' Se orientamento è orizzontale, scambiamo larghezza e altezza
        Dim larghezza As Double = If(orizzontale, h, w)
        Dim altezza As Double = If(orizzontale, w, h)

        ' Verifichiamo dimensioni standard con tolleranza di ±0.5 cm
        If Math.Abs(larghezza - 21) < 0.5 AndAlso Math.Abs(altezza - 29.7) < 0.5 Then
            Return "A4"
        ElseIf Math.Abs(larghezza - 21.59) < 0.5 AndAlso Math.Abs(altezza - 27.94) < 0.5 Then
            Return "Letter (USA)"
        ElseIf Math.Abs(larghezza - 14.8) < 0.5 AndAlso Math.Abs(altezza - 21) < 0.5 Then
            Return "A5"
        ElseIf Math.Abs(larghezza - 29.7) < 0.5 AndAlso Math.Abs(altezza - 42) < 0.5 Then
            Return "A3"
        Else
            Return "Personalizzato / Sconosciuto"
        End If

    End Function

    Private Sub InterruzionePaginaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InterruzionePaginaToolStripMenuItem.Click

        ' Replacing the selection with this RTF fragment inserts a page-break control word at the
        ' caret and overwrites any selected text.
        AdvancedRichTextBoxn1.SelectedRtf = "{\rtf1\ansi \page}"

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GroupBox1.Visible = False
    End Sub

    Private Sub ToolStripButton22_Click(sender As Object, e As EventArgs) Handles ToolStripButton22.Click

        ' Toggles the same panel that Button1 only hides.
        If GroupBox1.Visible = False Then
            GroupBox1.Visible = True
        Else
            GroupBox1.Visible = False
        End If

    End Sub

    Private Sub FILEDOCX_Click(sender As Object, e As EventArgs) Handles FILEDOCX.Click

        SaveFileDialog1.Filter = "Rich Text Format File DOCX (*.docx)|*.docx"
        SaveFileDialog1.Title = "Salva documento DOCX"
        ' Clearing FileName stops the shared SaveFileDialog1 from offering the last name used by
        ' another handler.
        SaveFileDialog1.FileName = ""

        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            Try
                ' Export errors are reported below instead of ending the handler.
                EsportaRichTextBoxInDocx(AdvancedRichTextBoxn1, SaveFileDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show("Errore durante il salvataggio: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub impot_doc_Click(sender As Object, e As EventArgs) Handles impot_doc.Click

        OpenFileDialog1.Filter = "Importa DOC (*.doc)|*.doc|File DOCX (*.docx)|*.docx"
        OpenFileDialog1.Title = "Apri documento"
        OpenFileDialog1.FileName = ""

        Try

            Dim origine As String
            Dim destinazione As String

            ' Cancelling either dialog shows the same message and leaves the current document
            ' untouched.
            If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
                origine = OpenFileDialog1.FileName
            Else
                MessageBox.Show("File non valido!")
                Exit Sub
            End If

            SaveFileDialog1.Filter = "Rich Text Format (*.rtf)|*.rtf"
            SaveFileDialog1.Title = "Salva documento"
            SaveFileDialog1.FileName = ""

            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                destinazione = SaveFileDialog1.FileName
            Else
                MessageBox.Show("File non valido!")
                Exit Sub
            End If

            ' The converter gets both paths. Then EliminazionePrimaRigaRTF and apri_nuovo each
            ' take destinazione, in that order.
            ConvertToRtf.Program.prendi(origine, destinazione)

            EliminazionePrimaRigaRTF(destinazione)

            apri_nuovo(destinazione)

        Catch ex As Exception
            MessageBox.Show("Errore durante l'apertura del file: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub apri_nuovo(ByVal nfiler As String)

        Try

            ' With unsaved edits the user must confirm. Answering Yes goes on with Modified left
            ' as it was, while the no-edits branch clears both flags first.
            If SALVA Then
                Dim result As DialogResult = MessageBox.Show("Vuoi creare un nuovo documento? Le modifiche non salvate andranno perse.",
                                                                 "Nuovo Documento",
                                                                 MessageBoxButtons.YesNo,
                                                                 MessageBoxIcon.Warning)

                If result = DialogResult.No Then
                    Exit Sub
                End If
            Else
                AdvancedRichTextBoxn1.Modified = False
                SALVA = False
            End If

            ' cfil takes the new path only after pulire has run and before subito is called.
            pulire()
            cfil = nfiler
            subito()

        Catch ex As Exception
            MessageBox.Show("Errore durante l'apertura del file: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub INFODocumentoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles INFODocumentoToolStripMenuItem1.Click

        ' In Visual Basic a Nothing string compares equal to "", so an unset MESS also gets the
        ' placeholder, which then stays stored.
        If MESS = "" Then
            MESS = "Nessuna informazione da mostrare"
        End If

        MessageBox.Show(Me, MESS, "Informazioni File RTF", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub InfoMarginiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoMarginiToolStripMenuItem.Click
        ' fileaperto equal to "" or Nothing means there is no saved file to read margins from.
        If fileaperto = "" Then
            MessageBox.Show("File RTF non presente o non salvato!")
        Else
            margini_letti(fileaperto)
        End If

    End Sub

    ''' <summary>
    ''' Reads margins from an RTF file and shows them in the numeric controls. It then converts
    ''' those control values to hundredths of an inch for PrintDocument1 and refreshes the preview,
    ''' the on-screen margins, the ruler and the sheet layout, in that order.
    ''' </summary>
    Private Sub carica_margini(pathFile As String)

        Try

            Dim nomeFile As String = pathFile
            Dim margini As RTFMarginReader.DocumentMargins = RTFMarginReader.ReadRtfMargins(nomeFile, True)

            ' These raw values are replaced a few lines below by the converted ones.
            Me.margineSinistro = CInt(margini.Left)
            Me.margineDestro = CInt(margini.Right)
            Me.margineSuperiore = CInt(margini.Top)
            Me.margineInferiore = CInt(margini.Bottom)

            ' A Value outside a control's Minimum–Maximum range throws
            ' ArgumentOutOfRangeException, which is caught below. The fields above stay set and
            ' PrintDocument1 is left unchanged.
            numMargineSinistro.Value = CDec(margini.Left)
            numMargineDestro.Value = CDec(margini.Right)
            numMargineSuperiore.Value = CDec(margini.Top)
            numMargineInferiore.Value = CDec(margini.Bottom)

            ' Dividing by 0.254 treats the control values as millimetres and gives hundredths of
            ' an inch, the unit of Printing.Margins, so 25.4 mm becomes 100. Convert.ToInt32
            ' rounds halves to even. These locals shadow the fields, which is why Me. is used
            ' below.
            Dim margineSinistro As Integer = Convert.ToInt32(numMargineSinistro.Value / 0.254D)
            Dim margineDestro As Integer = Convert.ToInt32(numMargineDestro.Value / 0.254D)
            Dim margineSuperiore As Integer = Convert.ToInt32(numMargineSuperiore.Value / 0.254D)
            Dim margineInferiore As Integer = Convert.ToInt32(numMargineInferiore.Value / 0.254D)

            ' Margins takes left, right, top and bottom in that order.
            Dim margini2 As New Printing.Margins(margineSinistro, margineDestro, margineSuperiore, margineInferiore)

            Me.margineSinistro = margineSinistro
            Me.margineDestro = margineDestro
            Me.margineSuperiore = margineSuperiore
            Me.margineInferiore = margineInferiore

            ' PrintDocument1 is updated before the refresh calls that follow.
            PrintDocument1.DefaultPageSettings.Margins = margini2
            CaricaMarginiAttualiInMillimetri()
            AggiornaAnteprimaStampa()

            ApplicaMarginiAVideo()

            pnlRighello.Invalidate()

            AggiornaLayoutFoglio()

        Catch ex As Exception
            MessageBox.Show("Errore durante la lettura: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Finally makes the base Dispose run even when disposing components throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
