Imports iTextSharp.text.pdf
Imports PLUS_PDF

Public Class Tests004
    Friend Shared Function Avvia() As SplashScreen1
        Dim casa = ConfigHome("Software CADvet")
        Dim s = PLUS_PDF.My.MyProject.Forms.SplashScreen1
        If Not s.Visible Then
            Installa("004_PLUSPDF/data/Italiano_plus.trl", Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "Italiano_plus.trl"))
            s.Show()
        End If
        Return s
    End Function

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
            doc.Close()
        End Using
        Return p
    End Function

    Private Shared Function Testo(pdf As String) As String
        Dim r As New PdfReader(pdf)
        Return String.Join(vbLf, Enumerable.Range(1, r.NumberOfPages).Select(Function(i) iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(r, i)))
    End Function

    Private Shared Function ApriPdf(f As Form2, nome As String) As Dialogs
        Dim d As New Dialogs(nome)
        f.ToolStripButton1.PerformClick()
        Return d
    End Function

    Private Shared Function NuovoForm2() As Form2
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
        Assert.Equal("Italiano", PLUS_PDF.Module1.lingua)
        Assert.Equal(PLUS_PDF.Module1.lig(43), s.Button3.Text)
        Assert.Equal(PLUS_PDF.Module1.lig(26) & " " & PLUS_PDF.Module1.lig(100), s.Button10.Text)
        Assert.False(s.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub Language_picker_lists_the_installed_languages_and_saves_the_choice()
        Avvia()
        Dim d As New Dialog1()
        d.Show()
        Assert.Contains("Italiano", d.ListBox1.Items.Cast(Of String)())
        PLUS_PDF.Module1.lingua = "Altro"
        d.ListBox1.SelectedItem = "Italiano"
        d.OK_Button.PerformClick()
        Dim ini = File.ReadAllLines(Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "inizia_plus.ini"))
        Assert.Equal("Italiano", ini(1))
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
        Using d As New Dialogs(rtf, txt & "|2")
            f.ToolStripButton2.PerformClick()
            f.ToolStripButton2.PerformClick()
        End Using
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        Assert.Contains("Seconda pagina di prova", File.ReadAllText(txt))
        Assert.DoesNotContain("{\rtf", File.ReadAllText(txt))
        Clipboard.Clear()
        Dim nuovo = NuovoFile("testo.pdf")
        Using d As New Dialogs(nuovo)
            f.ToolStripMenuItem8.PerformClick()
        End Using
        Assert.Contains("Seconda pagina di prova", Testo(nuovo))
    End Sub

    <Fact>
    Public Sub A_long_text_prints_on_several_pages_and_the_print_ends()
        Dim f = NuovoForm2()
        f.RichTextBoxPrintCtrl1.Text = String.Join(vbLf, Enumerable.Range(1, 300).Select(Function(i) "Riga numero " & i))
        Dim anteprima As New Printing.PreviewPrintController()
        f.PrintDocument1.PrintController = anteprima
        f.PrintDocument1.Print()
        Assert.InRange(anteprima.GetPreviewPageInfo().Length, 2, 40)
    End Sub

    <Fact>
    Public Sub No_pdf_chosen_or_a_broken_pdf_says_so_and_a_pdf_without_text_leaves_the_editor_empty()
        Dim f = NuovoForm2()
        Using d = ApriPdf(f, "")
            Application.DoEvents()
            Assert.Equal({PLUS_PDF.Module1.lig(35)}, d.Messages)
        End Using
        Dim rotto = NuovoFile("rotto.pdf")
        File.WriteAllText(rotto, "non un pdf")
        Using d = ApriPdf(f, rotto)
            Assert.Equal({PLUS_PDF.Module1.lig(35)}, d.Messages)
        End Using
        Dim vuoto = Pdf("vuoto.pdf", " ")
        f.RichTextBoxPrintCtrl1.Text = "vecchio"
        Using d = ApriPdf(f, vuoto)
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("", f.RichTextBoxPrintCtrl1.Text.Trim())
    End Sub

    Private Shared Function Filigrana(centrata As Boolean, filigranaFile As String, nome As String) As String
        Avvia()
        Dim f As New Form4()
        f.Show()
        If filigranaFile.EndsWith(".pdf") Then f.RadioButton1.Checked = True Else f.RadioButton2.Checked = True
        f.CheckBox3.Checked = centrata
        Dim origine = Pdf("origine4.pdf", "Pagina uno", "Pagina due")
        Dim uscita = NuovoFile(nome)
        If File.Exists(DESKTOP_LOG) Then File.Delete(DESKTOP_LOG)
        Using d As New Dialogs(origine, filigranaFile, uscita)
            f.Button2.PerformClick()
            f.Button4.PerformClick()
            f.Button5.PerformClick()
            f.Button3.PerformClick()
            Assert.DoesNotContain(d.Messages, Function(m) m.StartsWith("Error"))
        End Using
        f.Close()
        Return uscita
    End Function

    Public Shared ReadOnly DESKTOP_LOG As String = If(Environment.GetEnvironmentVariable("DESKTOP_STUB_LOG"), "/tmp/desktop-stubs.log")

    Private Shared Sub OgniPaginaHa(pdf As String, operatore As String)
        Dim r As New PdfReader(pdf)
        Assert.Equal(2, r.NumberOfPages)
        For i = 1 To 2
            Assert.Contains(operatore, System.Text.Encoding.ASCII.GetString(r.GetPageContent(i)))
        Next
    End Sub

    Private Shared Sub ApertoDalDesktop(file As String)
        For i = 1 To 50
            If IO.File.Exists(DESKTOP_LOG) AndAlso IO.File.ReadAllText(DESKTOP_LOG).Contains(file) Then Exit Sub
            Threading.Thread.Sleep(100)
        Next
        Assert.Fail("the rundll32 stand-in was not asked to open " & file)
    End Sub

    <Fact>
    Public Sub Watermark_with_a_centred_image_marks_every_page_and_opens_the_result()
        Dim uscita = Filigrana(True, Immagine("logo4.png"), "filigrana_img.pdf")
        OgniPaginaHa(uscita, " Do")
        ApertoDalDesktop(uscita)
    End Sub

    <Fact>
    Public Sub Watermark_with_a_pdf_marks_every_page()
        Dim uscita = Filigrana(False, Pdf("marchio.pdf", "MARCHIO"), "filigrana_pdf.pdf")
        OgniPaginaHa(uscita, " Do")
        Assert.Contains("MARCHIO", Testo(uscita))
    End Sub

    <Fact>
    Public Sub Image_is_stamped_on_the_pages_at_the_chosen_opacity()
        Avvia()
        Dim f As New Form8()
        f.Show()
        Dim origine = Pdf("origine8.pdf", "Uno", "Due")
        Dim uscita = NuovoFile("timbro.pdf")
        Using d As New Dialogs(origine, Immagine("timbro.png"), uscita)
            f.Button2.PerformClick()
            f.Button4.PerformClick()
            f.Button5.PerformClick()
            PLUS_PDF.Module1.vtra1 = 40
            f.Button3.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        OgniPaginaHa(uscita, " Do")
        Dim r As New PdfReader(uscita)
        Dim stati = r.GetPageN(1).GetAsDict(PdfName.Resources).GetAsDict(PdfName.Extgstate)
        Dim stato = stati.GetAsDict(stati.Keys.Cast(Of PdfName)().First())
        Assert.Equal(0.4F, stato.GetAsNumber(PdfName.CA_).FloatValue, 3)
        ApertoDalDesktop(uscita)
        f.Close()
    End Sub
End Class

Public Class Tests004Stampa
    ''' <summary>
    ''' Waits for a PDF that the CUPS PDF printer writes in ~/PDF from the time given on, with the colour
    ''' in its first page; gives that page, or Nothing.
    ''' </summary>
    Public Shared Function StampaCon(colore As Color, dopo As DateTime) As Bitmap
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
        Dim colore = ColoreNuovo()
        Dim inizio = DateTime.UtcNow
        Using d As New Dialogs(Immagine("stampa4.png", colore))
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
        ProporzioniDellaFoto(Riquadro(pagina, colore))
    End Sub
End Class
