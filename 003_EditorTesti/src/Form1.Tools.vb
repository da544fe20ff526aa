' Handles the editor form's page and printing tools, file opening, recent-file list and assorted
' toolbar and menu commands. Page settings flow into PrintDocument1 from four places: the page
' setup dialog, the printer and paper combo boxes, and the four millimetre margin boxes. Any
' change that affects output calls AggiornaAnteprimaStampa to redraw the embedded preview.
' ToolStripButton13 opens the preview, 14 and 15 page through it and 16 closes it, while acce_tool
' switches which buttons are enabled. The three loaders here (recent menu, subito, drag and drop)
' first call pulire to reset the box and page layout, load RTF or plain text by extension, and
' record the path with Agg.
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the page setup dialog on impostazioniPagina with millimetre display. On OK the
    ''' settings are kept and the text box is resized to a portrait sheet of 800 by 1100 or the
    ''' swapped landscape one, then AggiornaLayoutFoglio lays the sheet out again. Cancel leaves
    ''' everything unchanged.
    ''' </summary>
    Private Sub SetupPaginaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetupPaginaToolStripMenuItem.Click
        PageSetupDialog1.Document = PrintDocument1
        PageSetupDialog1.PageSettings = impostazioniPagina
        PageSetupDialog1.EnableMetric = True
        If PageSetupDialog1.ShowDialog() = DialogResult.OK Then
            impostazioniPagina = PageSetupDialog1.PageSettings
            If impostazioniPagina.Landscape Then
                AdvancedRichTextBoxn1.Width = 1100
                AdvancedRichTextBoxn1.Height = 800
            Else
                AdvancedRichTextBoxn1.Width = 800
                AdvancedRichTextBoxn1.Height = 1100
            End If
            AggiornaLayoutFoglio()
        End If
    End Sub
    ''' <summary>
    ''' Builds an RTF table from two prompted counts and pastes it over the current selection.
    ''' Cancelling a prompt yields an empty string, which fails TryParse, so the method returns;
    ''' zero or negative counts return too.
    ''' </summary>
    Private Sub btnInserisciTabella_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserisciTabella.Click
        Dim righeStr As String = InputBox("Inserisci il numero di righe:", "Nuova Tabella", "3")
        Dim numeroRighe As Integer
        If Not Integer.TryParse(righeStr, numeroRighe) OrElse numeroRighe <= 0 Then Return

        Dim colonneStr As String = InputBox("Inserisci il numero di colonne:", "Nuova Tabella", "3")
        Dim numeroColonne As Integer
        If Not Integer.TryParse(colonneStr, numeroColonne) OrElse numeroColonne <= 0 Then Return

        Dim rtf As New System.Text.StringBuilder()
        rtf.Append("{\rtf1 ")

        ' Column width in twips out of 8500; the division is floating point and the result rounds
        ' to Integer, so for 3 columns 8500/3 = 2833.33 gives 2833.
        Dim larghezzaColonna As Integer = 8500 / numeroColonne
        For r As Integer = 1 To numeroRighe
            rtf.Append("\trowd\tgraph10\trgaph10 ")
            For c As Integer = 1 To numeroColonne
                ' \cellx gives the right edge of the cell, so edges accumulate: with 3 columns
                ' they are 2833, 5666 and 8499.
                Dim cellx As Integer = c * larghezzaColonna
                ' Each cell gets single-line borders on all four sides, declared before its
                ' \cellx.
                rtf.Append("\clbrdrl\brdrs\clbrdrt\brdrs\clbrdrr\brdrs\clbrdrb\brdrs ")
                rtf.Append("\cellx" & cellx & " ")
            Next
            ' One empty \cell is written for each cell defined above, so every row has as many
            ' cells as edges.
            For c As Integer = 1 To numeroColonne
                rtf.Append("\intbl  \cell ")
            Next
            rtf.Append("\row ")
        Next
        rtf.Append("}")

        ' Assigning SelectedRtf replaces the selection; RTF the control cannot accept throws and
        ' is reported here.
        Try
            AdvancedRichTextBoxn1.SelectedRtf = rtf.ToString()
        Catch ex As Exception
            MessageBox.Show("Errore durante la generazione della tabella: " & ex.Message, "Errore RTF", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Binds PrintDocument1 to the embedded preview, one page at a time with auto zoom.
    ''' checkPrintIndex is reset to 0 before InvalidatePreview makes the control render the pages
    ''' again through the document's print events.
    ''' </summary>
    Private Sub MostraAnteprimaIntegrata()
        checkPrintIndex = 0
        PrintPreviewControl1.Document = PrintDocument1
        PrintPreviewControl1.Rows = 1
        PrintPreviewControl1.Columns = 1
        PrintPreviewControl1.AutoZoom = True
        PrintPreviewControl1.InvalidatePreview()
    End Sub
    ''' <summary>
    ''' Fills the printer combo with installed printer names and preselects the system default,
    ''' which a freshly created PrinterSettings reports. If the default is not in the list, the
    ''' first printer is chosen. Setting the index raises cmbStampanti_SelectedIndexChanged, which
    ''' applies the printer.
    ''' </summary>
    Private Sub InizializzaElencoStampanti()
        cmbstampanti.Items.Clear()
        For Each s As String In PrinterSettings.InstalledPrinters
            cmbstampanti.Items.Add(s)
        Next
        If cmbstampanti.Items.Count > 0 Then
            Dim defaultPrinterSettings As New PrinterSettings
            Dim defaultIndex As Integer = cmbstampanti.Items.IndexOf(defaultPrinterSettings.PrinterName)

            If defaultIndex <> -1 Then
                cmbstampanti.SelectedIndex = defaultIndex
            Else
                cmbstampanti.SelectedIndex = 0
            End If
        Else
            MessageBox.Show("Nessuna stampante trovata sul sistema.", "Attenzione", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' Points PrintDocument1 at the chosen printer, then rebuilds the paper list because PaperSizes
    ''' belongs to that printer, and refreshes the preview.
    ''' </summary>
    Private Sub cmbStampanti_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbstampanti.SelectedIndexChanged
        If cmbstampanti.SelectedIndex <> -1 AndAlso PrintDocument1 IsNot Nothing Then
            Dim stampanteCorrenteNome As String = cmbstampanti.SelectedItem.ToString()
            PrintDocument1.PrinterSettings.PrinterName = stampanteCorrenteNome
            AggiornaFormatiCartaDisponibili()
            AggiornaAnteprimaStampa()
        End If
    End Sub

    ''' <summary>
    ''' Lists only the A4, A5, Letter and A3 sizes the current printer offers, falling back to all
    ''' sizes when none of these exists. The selection handler is detached during the rebuild so
    ''' that clearing and preselecting write no paper size into DefaultPageSettings and redraw
    ''' nothing. It is reattached at the end.
    ''' </summary>
    Private Sub AggiornaFormatiCartaDisponibili()
        RemoveHandler cmbFormatoCarta.SelectedIndexChanged, AddressOf cmbFormatoCarta_SelectedIndexChanged
        cmbFormatoCarta.Items.Clear()
        Dim foundDefaultPaper As Boolean = False
        Dim defaultIndex As Integer = 0
        For Each carta As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
            ' The negated conjunction is true when the kind is A4, A5 or Letter; together with the
            ' A3 test, exactly those four kinds pass.
            If Not (carta.Kind <> PaperKind.A4 AndAlso carta.Kind <> PaperKind.A5 AndAlso carta.Kind <> PaperKind.Letter) OrElse carta.Kind = PaperKind.A3 Then
                cmbFormatoCarta.Items.Add(carta)

                ' Marks the entry matching the document's current paper kind; if the printer lists
                ' that kind twice, the later entry wins.
                If carta.Kind = PrintDocument1.DefaultPageSettings.PaperSize.Kind Then
                    defaultIndex = cmbFormatoCarta.Items.Count - 1
                    foundDefaultPaper = True
                End If
            End If
        Next
        If cmbFormatoCarta.Items.Count = 0 Then
            For Each carta As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                cmbFormatoCarta.Items.Add(carta)
            Next
        End If
        ' Preselects the document's current kind when found, otherwise the first entry; with an
        ' empty list no index is set.
        If cmbFormatoCarta.Items.Count > 0 Then
            cmbFormatoCarta.SelectedIndex = If(foundDefaultPaper, defaultIndex, 0)
        End If
        AddHandler cmbFormatoCarta.SelectedIndexChanged, AddressOf cmbFormatoCarta_SelectedIndexChanged
    End Sub
    ''' <summary>
    ''' The combo items are PaperSize objects, so the selection is cast back and applied to
    ''' DefaultPageSettings. Its index is saved in indice before the preview is redrawn.
    ''' </summary>
    Private Sub cmbFormatoCarta_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFormatoCarta.SelectedIndexChanged
        If cmbFormatoCarta.SelectedIndex <> -1 Then

            Dim formatoSelezionato As PaperSize = DirectCast(cmbFormatoCarta.SelectedItem, PaperSize)
            PrintDocument1.DefaultPageSettings.PaperSize = formatoSelezionato
            Dim s As String = cmbFormatoCarta.SelectedItem.ToString()
            indice = cmbFormatoCarta.SelectedIndex
            AggiornaAnteprimaStampa()
        End If
    End Sub
    ''' <summary>
    ''' Redraws only while a document is bound to the preview; after pulire or ToolStripButton16
    ''' unbind it, setting changes skip the redraw.
    ''' </summary>
    Private Sub AggiornaAnteprimaStampa()
        If PrintPreviewControl1.Document IsNot Nothing Then
            checkPrintIndex = 0
            PrintPreviewControl1.InvalidatePreview()
        End If
    End Sub
    ''' <summary>
    ''' Margins are held in hundredths of an inch; multiplying by 0.254 gives millimetres, rounded
    ''' to whole units. The defaults 50, 50, 100 and 80 show as 13, 13, 25 and 20 mm. Setting a
    ''' Value that differs from the current one raises ValueChanged, which runs rig.
    ''' </summary>
    Private Sub CaricaMarginiAttualiInMillimetri()
        Dim margini As Margins = PrintDocument1.DefaultPageSettings.Margins
        numMargineSinistro.Value = Decimal.Round(CDec(margini.Left * 0.254), 0)
        numMargineDestro.Value = Decimal.Round(CDec(margini.Right * 0.254), 0)
        numMargineSuperiore.Value = Decimal.Round(CDec(margini.Top * 0.254), 0)
        numMargineInferiore.Value = Decimal.Round(CDec(margini.Bottom * 0.254), 0)
    End Sub

    ''' <summary>
    ''' The colour dialog starts from the selection's current highlight; Cancel keeps it.
    ''' </summary>
    Private Sub btnEvidenzia_Click(sender As Object, e As EventArgs) Handles btnEvidenzia.Click
        ColorDialog1.Color = AdvancedRichTextBoxn1.SelectionBackColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            AdvancedRichTextBoxn1.SelectionBackColor = ColorDialog1.Color
        End If
    End Sub
    ''' <summary>
    ''' Removes highlighting by giving the selection the text box's own background colour.
    ''' </summary>
    Private Sub btnRimuoviEvidenziazione_Click(sender As Object, e As EventArgs) Handles btnRimuoviEvidenziazione.Click
        AdvancedRichTextBoxn1.SelectionBackColor = AdvancedRichTextBoxn1.BackColor
    End Sub


    ''' <summary>
    ''' Starts a new document. When SALVA is set the user must confirm losing changes; otherwise the
    ''' modified flag is cleared. pulire then resets text, orientation, preview and margins, and the
    ''' title ends in "- Nuovo".
    ''' </summary>
    Private Sub btnNuovo_Click(sender As Object, e As EventArgs) Handles btnNuovo.Click

        If SALVA Then
            Dim result As DialogResult = MessageBox.Show("Vuoi creare un nuovo documento? Le modifiche non salvate andranno perse.", "Nuovo Documento", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If result = DialogResult.No Then Return
        Else
            AdvancedRichTextBoxn1.Modified = False : SALVA = False
        End If
        pulire()
        AdvancedRichTextBoxn1.Clear() ' Pulisci il contenuto della RichTextBox.
        AdvancedRichTextBoxn1.ClearUndo() ' Cancella la cronologia undo/redo.
        AdvancedRichTextBoxn1.Font = New Font("Microsoft Sans Serif", 11, FontStyle.Regular) ' Imposta il font predefinito.
        AdvancedRichTextBoxn1.SelectionColor = Color.Black ' Imposta il colore del testo predefinito.

        ' Clearing both dialog file names stops a later open or save from proposing the previous
        ' document's name.
        OpenFileDialog1.FileName = ""
        SaveFileDialog1.FileName = ""
        SALVA = False
        ' The document and margin info entries are disabled for the fresh document.
        INFODocumentoToolStripMenuItem1.Enabled = False
        InfoMarginiToolStripMenuItem.Enabled = False
        directory.MESS = ""
        AdvancedRichTextBoxn1.Modified = False
        ' The Margins constructor takes left, right, top and bottom, here 50, 50, 100 and 80
        ' hundredths of an inch.
        impostazioniPagina.Margins = New System.Drawing.Printing.Margins(50, 50, 100, 80)
        PrintDocument1.DefaultPageSettings = impostazioniPagina
        CaricaMarginiAttualiInMillimetri()
        AggiornaLayoutFoglio()
        Me.Text = titolo & " - Nuovo"
    End Sub
    ''' <summary>
    ''' Resets the editor to an empty portrait document. It clears text and undo history, sets font
    ''' and colour, sizes the box to 800 by 1100, unbinds the preview and disables its buttons,
    ''' empties fileaperto and restores default margins. Loaders call it before loading because it
    ''' would erase anything set earlier.
    ''' </summary>
    Private Sub pulire()

        AdvancedRichTextBoxn1.Clear() ' Pulisci il contenuto della RichTextBox.
        AdvancedRichTextBoxn1.ClearUndo() ' Cancella la cronologia undo/redo.
        AdvancedRichTextBoxn1.Font = New Font("Microsoft Sans Serif", 11, FontStyle.Regular) ' Imposta il font predefinito.
        AdvancedRichTextBoxn1.SelectionColor = Color.Black ' Imposta il colore del testo predefinito.
        ' Imposta l'orientamento della pagina su verticale.
        PrintDocument1.DefaultPageSettings.Landscape = False
        ' Imposta la larghezza e l'altezza della RichTextBox su un formato adatto alla stampa verticale.
        AdvancedRichTextBoxn1.Width = 800
        AdvancedRichTextBoxn1.Height = 1100
        ' The orientation button offers the opposite of the portrait state set here.
        BtnCambiaOrientamento.Text = "Imposta Orizzontale (Landscape)"
        SALVA = False
        directory.oriente = False

        ' Unbinding the preview makes AggiornaAnteprimaStampa do nothing until
        ' MostraAnteprimaIntegrata binds it again.
        PrintPreviewControl1.Document = Nothing

        acce_tool(False)
        fileaperto = ""
        ' Margins return to the defaults and are shown in millimetres before the sheet layout is
        ' recomputed.
        impostazioniPagina.Margins = New System.Drawing.Printing.Margins(50, 50, 100, 80)
        PrintDocument1.DefaultPageSettings = impostazioniPagina
        CaricaMarginiAttualiInMillimetri()
        AggiornaLayoutFoglio()
    End Sub
    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        AboutBox1.ShowDialog()
    End Sub
    ''' <summary>
    ''' Refreshes the counters on each timer tick.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        AggiornaContatori()
    End Sub
    ''' <summary>
    ''' Opens the embedded preview at the first page and enables its navigation, print and close
    ''' buttons; the label shows page 1 of PAGT.
    ''' </summary>
    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        MostraAnteprimaIntegrata()
        acce_tool(True)
        PrintPreviewControl1.StartPage = 0
        PAGN = 1
        ToolStripLabel1.Text = "Pagina :" + PAGN.ToString + "di " + PAGT.ToString
    End Sub
    ''' <summary>
    ''' Switches the preview tool buttons; b is untyped and compared with True. True enables the
    ''' preview buttons and disables ToolStripButton13 and 20. False disables them, re-enables 13
    ''' and leaves 20 as it is.
    ''' </summary>
    Private Sub acce_tool(ByVal b)

        ToolStripButton21.Enabled = b
        ToolStripButton16.Enabled = b
        ToolStripButton14.Enabled = b
        ToolStripButton15.Enabled = b
        ToolStripButton19.Enabled = b
        If b = True Then
            ToolStripButton13.Enabled = False
            ToolStripButton20.Enabled = False
        Else
            ToolStripButton13.Enabled = True
        End If


    End Sub
    ''' <summary>
    ''' Moves forward one page; PAGN is 1-based, so StartPage 2 shows as page 3.
    ''' </summary>
    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        PrintPreviewControl1.StartPage += 1
        PAGN = PrintPreviewControl1.StartPage + 1
        ToolStripLabel1.Text = "Pagina :" + PAGN.ToString + "di " + PAGT.ToString
    End Sub
    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        ' StartPage is kept from going below zero, the first page.
        If PrintPreviewControl1.StartPage > 0 Then
            PrintPreviewControl1.StartPage -= 1
            PAGN = PrintPreviewControl1.StartPage + 1
            ToolStripLabel1.Text = "Pagina :" + PAGN.ToString + "di " + PAGT.ToString
        End If
    End Sub

    ''' <summary>
    ''' Closes the preview. Unbinding the document stops further preview redraws, the buttons return
    ''' to their editing state and the sheet is laid out again.
    ''' </summary>
    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        PrintPreviewControl1.Document = Nothing
        acce_tool(False)
        AggiornaLayoutFoglio()
    End Sub

    ''' <summary>
    ''' Margins are applied on Click and on ValueChanged (Mono raises no Click when a value is
    ''' typed or spun).
    ''' </summary>
    Private Sub numMargineSinistro_click(sender As Object, e As EventArgs) Handles numMargineSinistro.Click, numMargineSinistro.ValueChanged
        rig()
    End Sub

    Private Sub numMargineDestro_click(sender As Object, e As EventArgs) Handles numMargineDestro.Click, numMargineDestro.ValueChanged
        rig()
    End Sub
    ''' <summary>
    ''' Reads the four millimetre boxes and converts them to hundredths of an inch. The values go
    ''' into the margin fields and PrintDocument1, then the boxes, preview, on-screen margins and
    ''' ruler are refreshed.
    ''' </summary>
    Private Sub rig()
        ' Leggere i valori dalle NumericUpDown (in millimetri) e convertirli in centesimi di pollice
        Dim nuovoMargineSin As Integer = CInt(numMargineSinistro.Value / 0.254D) ' Conversione mm -> centesimi di pollice
        ' CInt rounds to nearest, so 13 mm gives 51.18 and then 51, which shows back as 12.954,
        ' rounded to 13 mm; a whole-millimetre value always converts back to itself.
        Dim nuovoMargineDes As Integer = CInt(numMargineDestro.Value / 0.254D) ' Conversione mm -> centesimi di pollice
        Dim nuovoMargineSup As Integer = CInt(numMargineSuperiore.Value / 0.254D) ' Conversione mm -> centesimi di pollice
        Dim nuovoMargineInf As Integer = CInt(numMargineInferiore.Value / 0.254D) ' Conversione mm -> centesimi di pollice

        ' Creare un nuovo oggetto Margins con i valori aggiornati
        Dim nuoviMargini As New Printing.Margins(
    nuovoMargineSin, nuovoMargineDes, nuovoMargineSup, nuovoMargineInf)

        margineSinistro = nuovoMargineSin
        margineDestro = nuovoMargineDes
        margineSuperiore = nuovoMargineSup
        margineInferiore = nuovoMargineInf
        ' Writing the boxes back below can re-enter rig through ValueChanged. The next pass sets
        ' no new Value, because each whole-millimetre value converts back to itself, so the
        ' recursion stops.
        PrintDocument1.DefaultPageSettings.Margins = nuoviMargini
        ' Aggiornare i valori nelle NumericUpDown per garantire che siano sincronizzati
        CaricaMarginiAttualiInMillimetri()
        ' Aggiornare l'anteprima di stampa e il layout del foglio
        AggiornaAnteprimaStampa()

        ApplicaMarginiAVideo() ' Aggiorna anche l'anteprima sullo schermo
        pnlRighello.Invalidate() ' Ridisegna il righello
    End Sub
    ''' <summary>
    ''' Reads the margins of an RTF file through RTFMarginReader and shows them in a message
    ''' labelled in millimetres; a failed read is reported instead of thrown.
    ''' </summary>
    Private Sub margini_letti(ByVal pathFile As String)
        Try
            Dim filePath As String = pathFile
            Dim marginiDoc As RTFMarginReader.DocumentMargins = RTFMarginReader.ReadRtfMargins(filePath, True)

            MessageBox.Show("Margini del documento (in mm):" & vbCrLf &
                            $"Sinistro: {marginiDoc.Left} mm" & vbCrLf &
                            $"Destro: {marginiDoc.Right} mm" & vbCrLf &
                            $"Superiore: {marginiDoc.Top} mm" & vbCrLf &
                            $"Inferiore: {marginiDoc.Bottom} mm",
                            "Margini RTF", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Errore durante la lettura: " & ex.Message,
                            "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub numMargineSuperiore_click(sender As Object, e As EventArgs) Handles numMargineSuperiore.Click, numMargineSuperiore.ValueChanged
        rig()
    End Sub

    Private Sub numMargineInferiore_click(sender As Object, e As EventArgs) Handles numMargineInferiore.Click, numMargineInferiore.ValueChanged
        rig()
    End Sub

    ''' <summary>
    ''' While CHIUDI is set, the close is cancelled and chiu is called instead.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If CHIUDI Then

            e.Cancel = True
            chiu()
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds the recent-files submenu from the saved list; each item's text is the full path,
    ''' which FileRecente_Click reads back. A missing collection is created first so the loop never
    ''' runs on Nothing.
    ''' </summary>
    Private Sub AggiornaMenuFileRecenti()
        MenuFileRecenti.DropDownItems.Clear()
        If My.Settings.FileRecenti Is Nothing Then
            My.Settings.FileRecenti = New System.Collections.Specialized.StringCollection()
        End If
        For Each pathFile As String In My.Settings.FileRecenti
            Dim voce As New ToolStripMenuItem(pathFile)
            AddHandler voce.Click, AddressOf FileRecente_Click
            MenuFileRecenti.DropDownItems.Add(voce)
        Next
    End Sub
    ''' <summary>
    ''' Moves pathFile to the top of the recent list, caps the list at five entries, saves the
    ''' settings and rebuilds the menu. With a, b, c, d, e, adding c gives c, a, b, d, e; adding f
    ''' then gives f, c, a, b, d.
    ''' </summary>
    Public Sub Agg(ByVal pathFile As String)
        If My.Settings.FileRecenti Is Nothing Then
            My.Settings.FileRecenti = New System.Collections.Specialized.StringCollection()
        End If

        ' Rimuove il file se già nella lista
        If My.Settings.FileRecenti.Contains(pathFile) Then
            My.Settings.FileRecenti.Remove(pathFile)
        End If

        ' Inserisci il file in cima
        My.Settings.FileRecenti.Insert(0, pathFile)

        ' Limita la lista a 5 elementi
        While My.Settings.FileRecenti.Count > 5
            My.Settings.FileRecenti.RemoveAt(My.Settings.FileRecenti.Count - 1)
        End While

        My.Settings.Save()
        AggiornaMenuFileRecenti()


    End Sub
    ''' <summary>
    ''' Opens a recent file from the path in the menu item's text. An .rtf file, matched
    ''' case-insensitively, goes through LeggiGeometriaRTF and carica_margini and sets fileaperto;
    ''' any other extension loads as plain text. The file then moves to the top of the list.
    ''' </summary>
    Private Sub FileRecente_Click(sender As Object, e As EventArgs)
        Dim btn As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        Dim percorsoFile As String = btn.Text
        ' Verifica se il file esiste
        If File.Exists(percorsoFile) Then
            Dim estensione As String = Path.GetExtension(percorsoFile).ToLower()
            If estensione = ".rtf" Then
                ' pulire runs first because it clears the text, the margins and fileaperto.
                pulire()
                LeggiGeometriaRTF(percorsoFile)
                fileaperto = percorsoFile
                carica_margini(percorsoFile)
                Me.Text = titolo & " - " & percorsoFile
            Else
                pulire()
                AdvancedRichTextBoxn1.LoadFile(percorsoFile, RichTextBoxStreamType.PlainText)
                Me.Text = titolo & " - " & percorsoFile
            End If
            Agg(percorsoFile)
        Else
            ' Gestisce il caso in cui il file non esiste più
            MessageBox.Show("Il file non esiste più al percorso specificato.", "File non trovato", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' A missing file is dropped from the saved list and the menu is rebuilt, so the stale
            ' entry disappears.
            My.Settings.FileRecenti.Remove(percorsoFile)
            My.Settings.Save()
            AggiornaMenuFileRecenti()
        End If
    End Sub
    ''' <summary>
    ''' Opens the file named by cfil and does nothing when cfil is empty. Loading follows
    ''' FileRecente_Click, and the counters are refreshed afterwards.
    ''' </summary>
    Private Sub subito()
        If cfil = "" Then Return
        If File.Exists(cfil) Then
            Dim estensione As String = Path.GetExtension(cfil).ToLower()
            If estensione = ".rtf" Then
                pulire()
                fileaperto = cfil
                LeggiGeometriaRTF(cfil)
                carica_margini(cfil)
                Me.Text = titolo & " - " & cfil
            Else
                pulire()
                AdvancedRichTextBoxn1.LoadFile(cfil, RichTextBoxStreamType.PlainText)
                Me.Text = titolo & " - " & cfil
            End If
            Agg(cfil)
            AggiornaContatori()
        Else
            ' Gestisce il caso in cui il file non esiste più
            MessageBox.Show("Il file non esiste più al percorso specificato.", "File non trovato", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ' As in FileRecente_Click, the missing path leaves the recent list.
            My.Settings.FileRecenti.Remove(cfil)
            My.Settings.Save()
            AggiornaMenuFileRecenti()
        End If
    End Sub


    ''' <summary>
    ''' Offers a copy effect only for dropped files; other data gets the no-drop cursor.
    ''' </summary>
    Private Sub AdvancedRichTextBoxn1_DragEnter(sender As Object, e As DragEventArgs) Handles AdvancedRichTextBoxn1.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Only the first of several dropped files is opened. The path written into the text box is
    ''' erased again when LeggiContenutoFile calls pulire.
    ''' </summary>
    Private Sub AdvancedRichTextBoxn1_DragDrop(sender As Object, e As DragEventArgs) Handles AdvancedRichTextBoxn1.DragDrop
        ' GetData returns Object, which is converted to a String array implicitly.
        Dim files As String() = e.Data.GetData(DataFormats.FileDrop)
        If files IsNot Nothing AndAlso files.Length > 0 Then
            ' Leggi il percorso del primo file rilasciato
            Dim percorsoFile As String = files(0)
            AdvancedRichTextBoxn1.Text = percorsoFile
            ' Leggi il contenuto del file in un'altra funzione
            LeggiContenutoFile(percorsoFile)
        End If
    End Sub
    ''' <summary>
    ''' Loads a dropped file by extension as the other loaders do, but any exception from the load
    ''' steps is caught and shown in a message box. Only the RTF branch sets fileaperto; after plain
    ''' text it stays empty from pulire.
    ''' </summary>
    Private Sub LeggiContenutoFile(ByVal percorso As String)
        Try
            If percorso.EndsWith(".rtf", StringComparison.OrdinalIgnoreCase) Then
                pulire()
                LeggiGeometriaRTF(percorso)
                carica_margini(percorso)
                Agg(percorso)
                fileaperto = percorso
            Else
                pulire()
                AdvancedRichTextBoxn1.LoadFile(percorso, RichTextBoxStreamType.PlainText)
                Agg(percorso)
            End If
            Me.Text = titolo & " - " & percorso
        Catch ex As Exception
            MessageBox.Show("Errore durante la lettura del file: " & ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a helper program. directory.paty is joined to the file name with no separator added,
    ''' so it must end with one.
    ''' </summary>
    Private Sub CalcolatriceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalcolatriceToolStripMenuItem.Click
        Dim psi As New ProcessStartInfo(directory.paty & "calcolatore.exe")
        psi.WindowStyle = ProcessWindowStyle.Normal
        Process.Start(psi)
    End Sub
    ''' <summary>
    ''' Same launch pattern as the calculator entry, for another program in directory.paty.
    ''' </summary>
    Private Sub TabellaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TabellaToolStripMenuItem.Click
        Dim psi As New ProcessStartInfo(directory.paty & "simple tabel.exe")
        psi.WindowStyle = ProcessWindowStyle.Normal
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Same launch pattern, with the file name appended directly to directory.paty.
    ''' </summary>
    Private Sub VerificaFiscaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerificaFiscaleToolStripMenuItem.Click
        Dim psi As New ProcessStartInfo(directory.paty & "verifica fiscale.exe")
        psi.WindowStyle = ProcessWindowStyle.Normal
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Focus moves focus back to the text box from the menu, so the selection shows and keyboard
    ''' commands act on it.
    ''' </summary>
    Private Sub SelezionaTuttoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SelezionaTuttoToolStripMenuItem.Click
        AdvancedRichTextBoxn1.SelectAll()
        AdvancedRichTextBoxn1.Focus() ' Assicura il focus sulla RichTextBox
    End Sub

    ''' <summary>
    ''' Same launch pattern as the other helper programs.
    ''' </summary>
    Private Sub PDFPlusToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PDFPlusToolStripMenuItem.Click
        Dim psi As New ProcessStartInfo(directory.paty & "Plus PDF.exe")
        psi.WindowStyle = ProcessWindowStyle.Normal
        Process.Start(psi)
    End Sub

    ''' <summary>
    ''' Closes through chiu, the routine FormClosing also calls when CHIUDI is set.
    ''' </summary>
    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        chiu()
    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        RichTextBoxExtensions.SetJustified(AdvancedRichTextBoxn1)
    End Sub

    ''' <summary>
    ''' Prints the document bound to the preview. The print dialog writes the chosen printer and
    ''' options into that document's PrinterSettings before Print runs its page events again.
    ''' </summary>
    Private Sub ToolStripButton19_Click(sender As Object, e As EventArgs) Handles ToolStripButton19.Click
        ' Verifica se il controllo di anteprima ha un documento da stampare
        If Me.PrintPreviewControl1.Document IsNot Nothing Then
            ' Avvia il processo di stampa utilizzando il dialogo di stampa
            Dim pd As New PrintDialog()
            pd.Document = Me.PrintPreviewControl1.Document
            If pd.ShowDialog() = DialogResult.OK Then
                ' Avvia l'operazione di stampa
                Me.PrintPreviewControl1.Document.Print()
            End If
        Else
            ' Gestione errore se il documento non è disponibile
            MessageBox.Show("Nessun documento da stampare.", "Errore", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Undo and redo are guarded, so the menu does nothing when there is nothing to undo or redo.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem5.Click
        If AdvancedRichTextBoxn1.CanUndo Then
            AdvancedRichTextBoxn1.Undo()
        End If
    End Sub

    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem6.Click
        If AdvancedRichTextBoxn1.CanRedo Then
            AdvancedRichTextBoxn1.Redo()
        End If
    End Sub

    Private Sub CopiaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CopiaToolStripMenuItem1.Click
        AdvancedRichTextBoxn1.Copy()
    End Sub

    Private Sub IncollaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles IncollaToolStripMenuItem1.Click
        AdvancedRichTextBoxn1.Paste()
    End Sub

    Private Sub TagliaToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles TagliaToolStripMenuItem1.Click
        AdvancedRichTextBoxn1.Cut()
    End Sub

    Private Sub SelezionaTuttoToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SelezionaTuttoToolStripMenuItem1.Click
        AdvancedRichTextBoxn1.SelectAll()
        AdvancedRichTextBoxn1.Focus() ' Assicura il focus sulla RichTextBox
    End Sub

    Private Sub IncollaImmagineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IncollaImmagineToolStripMenuItem.Click
        ima()
    End Sub

    ''' <summary>
    ''' Line spacing relies on the rich edit control's Ctrl+1, Ctrl+5 and Ctrl+2 shortcuts for
    ''' single, 1.5 and double spacing. SendKeys types into the focused control, so the text box
    ''' must have focus.
    ''' </summary>
    Private Sub SingolaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SingolaToolStripMenuItem.Click
        SendKeys.Send("^1")
    End Sub

    Private Sub Dimensione15ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Dimensione15ToolStripMenuItem.Click
        SendKeys.Send("^5")
    End Sub

    Private Sub DoppiaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DoppiaToolStripMenuItem.Click
        SendKeys.Send("^2")
    End Sub

    ''' <summary>
    ''' Protected text cannot be edited by the user until SbloccaModifica clears the flag on a
    ''' selection covering it.
    ''' </summary>
    Private Sub BloccaSbloccaDocumentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BloccaSbloccaDocumentoToolStripMenuItem.Click
        AdvancedRichTextBoxn1.SelectionProtected = True
    End Sub

    Private Sub SbloccaModificaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SbloccaModificaToolStripMenuItem.Click
        AdvancedRichTextBoxn1.SelectionProtected = False
    End Sub

    ''' <summary>
    ''' Refreshes the counters and, if the preview is bound and visible, redraws it. The button then
    ''' disables itself, as acce_tool(True) also does.
    ''' </summary>
    Private Sub ToolStripButton20_Click(sender As Object, e As EventArgs) Handles ToolStripButton20.Click
        AggiornaContatori()
        If PrintPreviewControl1.Document IsNot Nothing Then
            If PrintPreviewControl1.Visible = True Then
                PrintPreviewControl1.InvalidatePreview()
            End If
        End If
        ToolStripButton20.Enabled = False
    End Sub

End Class
