Imports iTextSharp.text.pdf
Imports PLUS_PDF

Public Class Tests004
    ''' <summary>
    ''' Returns the project's default SplashScreen1 instance, so every caller in a run shares one
    ''' launcher. The Italian translation file is copied into the user's application-data folder and
    ''' the launcher is shown only when it is not visible yet. After the launcher is closed, the
    ''' next call gets a fresh instance that starts up again.
    ''' </summary>
    Friend Shared Function Avvia() As SplashScreen1
        Dim casa = ConfigHome("Software CADvet")
        Dim s = PLUS_PDF.My.MyProject.Forms.SplashScreen1
        If Not s.Visible Then
            Installa("004_PLUSPDF/data/Italiano_plus.trl", Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Italiano_plus.trl"))
            s.Show()
        End If
        Return s
    End Function

    ''' <summary>
    ''' Builds an A4 PDF named nome from the given strings, one paragraph per string with a page
    ''' break after each, and returns its path. The watermark and stamp tests rely on two strings
    ''' giving two pages.
    ''' </summary>
    Public Shared Function Pdf(nome As String, ParamArray pagine() As String) As String
        Dim p = NuovoFile(nome)
        Dim doc As New iTextSharp.text.Document(iTextSharp.text.PageSize.A4)
        Using fs As New FileStream(p, FileMode.Create)
            PdfWriter.GetInstance(doc, fs)
            doc.Open()
            For Each contenuto In pagine
                doc.Add(New iTextSharp.text.Paragraph(contenuto))
                doc.NewPage()
            Next
            ' Close must run inside the Using, while the FileStream is still open, so that iText
            ' can finish writing the file before the stream is disposed.
            doc.Close()
        End Using
        Return p
    End Function

    ''' <summary>
    ''' Extracts the text of every page, from page 1 to NumberOfPages, and joins the pages with line
    ''' feeds, so one Contains check covers the whole document.
    ''' </summary>
    Private Shared Function Testo(pdf As String) As String
        Dim r As New PdfReader(pdf)
        Return String.Join(vbLf, Enumerable.Range(1, r.NumberOfPages).Select(Function(i) iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(r, i)))
    End Function

    ''' <summary>
    ''' The Dialogs object is created before the toolbar click, so the dialogs that the click opens
    ''' find nome as their prepared answer. The caller disposes it and reads its Messages.
    ''' </summary>
    Private Shared Function ApriPdf(f As Form2, nome As String) As Dialogs
        Dim d As New Dialogs(nome)
        f.ToolStripButton1.PerformClick()
        Return d
    End Function

    Private Shared Function NuovoForm2() As Form2
        ' Runs the launcher first, so the translation file is installed before Form2 is shown.
        Avvia()
        Dim f = PLUS_PDF.My.MyProject.Forms.Form2
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub Start_labels_the_launcher_and_writes_its_settings()
        Dim s = Avvia()
        Dim dati = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Assert.True(File.Exists(Path.Combine(dati, "inizia_plus.ini")))
        ' After start-up the language is Italian, and the launcher buttons carry the labels at
        ' indices 43, 26 and 100 of the loaded table.
        Assert.Equal("Italiano", PLUS_PDF.Module1.lingua)
        Assert.Equal(PLUS_PDF.Module1.lig(43), s.Button3.Text)
        Assert.Equal(PLUS_PDF.Module1.lig(26) & " " & PLUS_PDF.Module1.lig(100), s.Button10.Text)
    End Sub

    <Fact>
    Public Sub An_unreadable_cadvet_configuration_leaves_the_labels_and_the_language_picker_working()
        ' Closes the current launcher so that the Avvia call below builds a new one, which reads
        ' the broken configuration and the extra language file.
        Avvia().Close()
        Dim dati = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Dim cadvet = Path.Combine(Scratch, "config", "cadvet24", "sxconf.cff")
        Installa("004_PLUSPDF/data/Italiano_plus.trl", Path.Combine(dati, "Prova_plus.trl"))
        Dim prova = File.ReadAllLines(Path.Combine(dati, "Prova_plus.trl"))
        ' Array index 43 is the line that the assertion below expects to appear on Button3 once
        ' the Prova language is chosen.
        prova(43) = "Testo di prova"
        File.WriteAllLines(Path.Combine(dati, "Prova_plus.trl"), prova)
        Directory.CreateDirectory(Path.GetDirectoryName(cadvet))
        ' A one-line sxconf.cff stands for an unreadable configuration; the launcher must still
        ' label its buttons and keep Button9 enabled.
        File.WriteAllText(cadvet, "una riga sola" & vbLf)
        Dim s = Avvia()
        Try
            Assert.Equal(PLUS_PDF.Module1.lig(43), s.Button3.Text)
            Assert.True(s.Button9.Enabled)
            Using d As New Dialogs()
                ' The handler answers the language dialog by picking Prova and pressing OK, as a
                ' user would.
                d.InFinestra = Sub(f)
                                   Dim scelta = CType(f, Dialog1)
                                   scelta.ListBox1.SelectedItem = "Prova"
                                   scelta.OK_Button.PerformClick()
                               End Sub
                s.Button9.PerformClick()
                Assert.Empty(d.Messages)
            End Using
            Assert.Equal("Testo di prova", s.Button3.Text)
            ' The chosen language name must be saved as the second line of inizia_plus.ini.
            Assert.Equal("Prova", File.ReadAllLines(Path.Combine(dati, "inizia_plus.ini"))(1))
        Finally
            ' The cleanup removes the fake configuration, the extra language and the settings
            ' file, so later tests start from the default Italian setup.
            s.Close()
            File.Delete(cadvet)
            File.Delete(Path.Combine(dati, "Prova_plus.trl"))
            File.Delete(Path.Combine(dati, "inizia_plus.ini"))
        End Try
    End Sub

    <Fact>
    Public Sub Pdf_text_is_read_into_the_editor_and_saved_as_rtf_txt_and_pdf()
        Dim f = NuovoForm2()
        Dim sorgente = Pdf("due_pagine.pdf", "Prima pagina di prova", "Seconda pagina di prova")
        Using d = ApriPdf(f, sorgente)
            Assert.Empty(d.Messages)
        End Using
        Assert.Contains("Prima pagina di prova", f.RichTextBoxPrintCtrl1.Text)
        Assert.Contains("Seconda pagina di prova", f.RichTextBoxPrintCtrl1.Text)
        Dim rtf = NuovoFile("testo.rtf")
        Dim txt = NuovoFile("testo.txt")
        ' The two saves are answered in order: first the rtf path, then the txt path with a |2
        ' suffix. The assertions below check that the second save wrote plain text and not RTF.
        Using d As New Dialogs(rtf, txt & "|2")
            f.ToolStripButton2.PerformClick()
            f.ToolStripButton2.PerformClick()
        End Using
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        Assert.Contains("Seconda pagina di prova", File.ReadAllText(txt))
        Assert.DoesNotContain("{\rtf", File.ReadAllText(txt))
        ' Something else is placed on the clipboard first, so the checks can show that the new PDF
        ' is built from the editor text and not from the clipboard.
        Clipboard.SetText("appunti di prima")
        Dim nuovo = NuovoFile("testo.pdf")
        Using d As New Dialogs(nuovo)
            f.ToolStripMenuItem8.PerformClick()
        End Using
        Assert.Contains("Seconda pagina di prova", Testo(nuovo))
        Assert.DoesNotContain("appunti di prima", Testo(nuovo))
        Dim semplice = NuovoFile("semplice.txt")
        File.WriteAllText(semplice, "riga uno" & vbLf & "riga due" & vbLf)
        Using d As New Dialogs(semplice)
            f.OPENTXT.PerformClick()
        End Using
        ' Trailing line feeds are trimmed before comparing, so the check does not depend on a
        ' final newline being kept or added when the file is loaded.
        Assert.Equal("riga uno" & vbLf & "riga due", f.RichTextBoxPrintCtrl1.Text.TrimEnd(ControlChars.Lf))
    End Sub

    <Fact>
    Public Sub A_long_text_shows_on_several_pages_in_every_print_preview()
        Dim f = NuovoForm2()
        ' 300 short lines are more than one page can hold, so each preview must report at least
        ' two pages.
        f.RichTextBoxPrintCtrl1.Text = String.Join(vbLf, Enumerable.Range(1, 300).Select(Function(i) "Riga numero " & i))
        Using d As New Dialogs()
            f.ToolStripMenuItem9.PerformClick()
            f.ToolStripMenuItem9.PerformClick()
            ' Each of the two preview clicks must add exactly one page count to Anteprime, and
            ' each count must fall between 2 and 40.
            Assert.Equal(2, d.Anteprime.Count)
            Assert.All(d.Anteprime, Sub(pagine) Assert.InRange(pagine, 2, 40))
        End Using
    End Sub

    <Fact>
    Public Sub No_pdf_chosen_or_a_broken_pdf_says_so_and_a_pdf_without_text_leaves_the_editor_empty()
        Dim f = NuovoForm2()
        Using d = ApriPdf(f, "")
            ' DoEvents lets pending window messages run before the messages are checked.
            Application.DoEvents()
            Assert.Equal({PLUS_PDF.Module1.lig(35)}, d.Messages)
        End Using
        Dim rotto = NuovoFile("rotto.pdf")
        File.WriteAllText(rotto, "non un pdf")
        Using d = ApriPdf(f, rotto)
            Assert.Equal({PLUS_PDF.Module1.lig(35)}, d.Messages)
        End Using
        ' A PDF whose only content is a space has a page with no extractable text. Opening it must
        ' clear the earlier editor text without showing any message.
        Dim vuoto = Pdf("vuoto.pdf", " ")
        f.RichTextBoxPrintCtrl1.Text = "vecchio"
        Using d = ApriPdf(f, vuoto)
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("", f.RichTextBoxPrintCtrl1.Text.Trim())
    End Sub

    ''' <summary>
    ''' Drives Form4 through a full watermark run and returns the output path. RadioButton1 is used
    ''' for a PDF watermark and RadioButton2 for any other file, CheckBox3 sets centring, and
    ''' TrackBar1 at 30 is the value behind the 0.3 opacity that the callers expect. The Dialogs
    ''' answers are used in click order: source for Button2, watermark for Button4, output for
    ''' Button5, and then Button3 runs. The messages come back through messaggi because they must be
    ''' read before the Dialogs object is disposed.
    ''' </summary>
    Private Shared Function Filigrana(centrata As Boolean, filigranaFile As String, nome As String, ByRef messaggi As List(Of String)) As String
        Avvia()
        Dim f As New Form4()
        f.Show()
        If filigranaFile.EndsWith(".pdf") Then f.RadioButton1.Checked = True Else f.RadioButton2.Checked = True
        f.CheckBox3.Checked = centrata
        Sposta(f.TrackBar1, 30)
        Dim origine = Pdf("origine4.pdf", "Pagina uno", "Pagina due")
        Dim uscita = NuovoFile(nome)
        Using d As New Dialogs(origine, filigranaFile, uscita)
            f.Button2.PerformClick()
            f.Button4.PerformClick()
            f.Button5.PerformClick()
            f.Button3.PerformClick()
            messaggi = d.Messages
        End Using
        Assert.True(f.Visible)
        f.Close()
        Return uscita
    End Function

    ''' <summary>Moves a slider as a user does: its value changes, then it scrolls.</summary>
    Friend Shared Sub Sposta(cursore As TrackBar, valore As Integer)
        ' Setting Value alone raises ValueChanged but not Scroll, so OnScroll is invoked through
        ' reflection to run any Scroll handlers the form has.
        cursore.Value = valore
        GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(cursore, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Asserts that each of the two pages draws an image at the opacity given, and gives where
    ''' (x, y, width, height in PDF points).
    ''' </summary>
    Private Shared Function ImmaginiSullePagine(pdf As String, opacita As Single) As RectangleF()
        Dim r As New PdfReader(pdf)
        Assert.Equal(2, r.NumberOfPages)
        Return Enumerable.Range(1, 2).Select(Function(i)
                                                 ' The opacity is read as the CA entry of the first
                                                 ' graphics state listed in the page resources,
                                                 ' compared to two decimal places.
                                                 Dim stati = r.GetPageN(i).GetAsDict(PdfName.Resources).GetAsDict(PdfName.Extgstate)
                                                 Assert.Equal(opacita, stati.GetAsDict(stati.Keys.Cast(Of PdfName)().First()).GetAsNumber(PdfName.CA_).FloatValue, 2)
                                                 ' Matches the first unrotated placement matrix, "w 0
                                                 ' 0 h x y cm", that is followed by an XObject Do.
                                                 ' Groups 1 and 2 give width and height, and groups 3
                                                 ' and 4 give the lower-left corner. For example, a
                                                 ' 400-point-wide image centred on A4 (595 wide)
                                                 ' gives x = 297.5 − 200 = 97.5.
                                                 Dim m = System.Text.RegularExpressions.Regex.Match(System.Text.Encoding.ASCII.GetString(r.GetPageContent(i)), "([-\d.]+) 0 0 ([-\d.]+) ([-\d.]+) ([-\d.]+) cm\s*/\S+ Do")
                                                 Assert.True(m.Success, "no image drawn on page " & i)
                                                 Dim n = Function(k As Integer) Single.Parse(m.Groups(k).Value, Globalization.CultureInfo.InvariantCulture)
                                                 Return New RectangleF(n(3), n(4), n(1), n(2))
                                             End Function).ToArray()
    End Function

    <Fact>
    Public Sub Watermark_with_a_centred_image_marks_every_page_in_the_middle()
        Dim messaggi As List(Of String) = Nothing
        Dim uscita = Filigrana(True, Immagine("logo4.png"), "filigrana_img.pdf", messaggi)
        Assert.Equal({PLUS_PDF.Module1.lig(36)}, messaggi)
        For Each posto In ImmaginiSullePagine(uscita, 0.3F)
            Assert.Equal(400, posto.Width, 1)
            ' The image centre must match the page centre within one point on both axes, at about
            ' (297.5, 421) for A4.
            Assert.Equal(iTextSharp.text.PageSize.A4.Width / 2, posto.X + posto.Width / 2, 1)
            Assert.Equal(iTextSharp.text.PageSize.A4.Height / 2, posto.Y + posto.Height / 2, 1)
        Next
    End Sub

    <Fact>
    Public Sub Watermark_with_a_placed_image_has_the_same_size_on_every_page()
        Dim messaggi As List(Of String) = Nothing
        Dim uscita = Filigrana(False, Immagine("logo4p.png"), "filigrana_posta.pdf", messaggi)
        Assert.Equal({PLUS_PDF.Module1.lig(36)}, messaggi)
        Dim posti = ImmaginiSullePagine(uscita, 0.3F)
        Assert.Equal(posti(0).Size, posti(1).Size)
    End Sub

    <Fact>
    Public Sub A_centred_watermark_from_a_file_that_is_no_picture_says_so_and_writes_nothing()
        Dim finta = NuovoFile("finta.png")
        File.WriteAllText(finta, "non una figura")
        Dim messaggi As List(Of String) = Nothing
        Dim uscita = Filigrana(True, finta, "filigrana_rotta.pdf", messaggi)
        ' A fake picture must yield exactly one message starting with "Error: ", and no output
        ' file may be created.
        Assert.Single(messaggi, Function(m) m.StartsWith("Error: "))
        Assert.False(File.Exists(uscita))
    End Sub

    <Fact>
    Public Sub Watermark_with_a_pdf_marks_every_page()
        Dim messaggi As List(Of String) = Nothing
        Dim uscita = Filigrana(False, Pdf("marchio.pdf", "MARCHIO"), "filigrana_pdf.pdf", messaggi)
        Assert.Equal({PLUS_PDF.Module1.lig(36)}, messaggi)
        ' The watermark PDF's text must appear in the output's extracted text.
        Assert.Contains("MARCHIO", Testo(uscita))
    End Sub

    <Fact>
    Public Sub Image_is_stamped_where_the_sliders_put_it_at_their_opacity()
        Avvia()
        Dim f As New Form8()
        f.Show()
        Dim origine = Pdf("origine8.pdf", "Uno", "Due")
        Dim uscita = NuovoFile("timbro.pdf")
        Using d As New Dialogs(origine, Immagine("timbro.png"), uscita)
            f.Button2.PerformClick()
            f.Button4.PerformClick()
            f.Button5.PerformClick()
            Assert.Equal({200, 141}, {f.TrackBar3.Maximum, f.TrackBar4.Maximum})
            ' Middle of the sheet's width, top at half its height; 60 x 60 of its 141 x 200; 40 %.
            Sposta(f.TrackBar1, 70)
            Sposta(f.TrackBar2, 100)
            Sposta(f.TrackBar3, 60)
            Sposta(f.TrackBar4, 60)
            Sposta(f.TrackBar5, 40)
            f.Button3.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Dim a4 = iTextSharp.text.PageSize.A4
        For Each posto In ImmaginiSullePagine(uscita, 0.4F)
            ' The stamp width scales 60 of the slider's 141 steps to the page width: 60 × 595 /
            ' 141 ≈ 253 points, with 2 points of slack.
            Assert.InRange(posto.Width, 60 * a4.Width / 141 - 2, 60 * a4.Width / 141 + 2)
            Assert.InRange(posto.X + posto.Width / 2, a4.Width / 2 - 4, a4.Width / 2 + 4)
            ' PDF y grows upward, so Y + Height is the image's top edge, which must sit at half
            ' the page height within 4 points.
            Assert.InRange(posto.Y + posto.Height, a4.Height / 2 - 4, a4.Height / 2 + 4)
        Next
        f.Close()
    End Sub

    <Fact>
    Public Sub A_stamp_from_a_file_that_is_no_picture_says_so()
        Avvia()
        Dim f As New Form8()
        f.Show()
        Dim finta = NuovoFile("finta8.png")
        File.WriteAllText(finta, "non una figura")
        Using d As New Dialogs(Pdf("origine8b.pdf", "Uno"), finta)
            f.Button2.PerformClick()
            f.Button4.PerformClick()
            Assert.Single(d.Messages, Function(m) m.StartsWith("Error: "))
        End Using
        ' After a bad picture, the output button stays disabled, so no stamp can be written.
        Assert.False(f.Button5.Enabled)
        f.Close()
    End Sub
End Class

Public Class Tests004Stampa
    ''' <summary>
    ''' Waits for a PDF that the CUPS PDF printer writes in ~/PDF from the time given on, with the colour
    ''' in its first page; gives that page, or Nothing.
    ''' </summary>
    Public Shared Function StampaCon(colore As Color, dopo As DateTime) As Bitmap
        ' Polls about 20 seconds (100 rounds of 200 ms) for PDFs in ~/PDF. A file written up to
        ' one second before dopo is still accepted, which allows for timestamp granularity. dopo
        ' must be in UTC, because it is compared with GetLastWriteTimeUtc. The first page that
        ' contains the colour is returned.
        Dim cartella = Path.Combine(Environment.GetEnvironmentVariable("HOME"), "PDF")
        For i = 1 To 100
            If Directory.Exists(cartella) Then
                For Each pdf In Directory.GetFiles(cartella, "*.pdf").Where(Function(x) File.GetLastWriteTimeUtc(x) >= dopo.AddSeconds(-1))
                    Dim pagina = Ambiente.Pagina(pdf)
                    If pagina IsNot Nothing AndAlso Not Riquadro(pagina, colore).IsEmpty Then Return pagina
                Next
            End If
            Threading.Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Image_chosen_in_the_launcher_prints_after_a_preview()
        Dim s = Tests004.Avvia()
        ' A new colour marks this run's picture, so StampaCon can tell its page apart from older
        ' printouts in the folder.
        Dim colore = ColoreNuovo()
        Dim inizio = DateTime.UtcNow
        Using d As New Dialogs(Immagine("stampa4.png", colore))
            ' The handler takes the print window through preview, then print, and closes it, so
            ' Button2 returns with no messages.
            d.InFinestra = Sub(f)
                               Dim finestra = CType(f, PLUS_PDF.stampa)
                               finestra.btnAnteprima.PerformClick()
                               finestra.btnStampa.PerformClick()
                               finestra.Close()
                           End Sub
            s.Button2.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Dim pagina = StampaCon(colore, inizio)
        Assert.NotNull(pagina)
        ' The printed page must show the coloured area with the picture's proportions.
        ProporzioniDellaFoto(Riquadro(pagina, colore))
    End Sub
End Class
