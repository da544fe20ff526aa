Imports iTextSharp.text.pdf
Imports WindowsApplication1

''' <summary>
''' Drives the image-to-PDF program's default Form1, which stays open between tests and keeps its
''' state, so a test that changes a setting used by other tests sets it back at its end.
''' </summary>
Public Class Tests001
    ''' <summary>
    ''' The program reads sxconf.cff and its language file from this folder, which sits beside the
    ''' config home that ConfigHome makes under Scratch/config, not inside it.
    ''' </summary>
    Private Shared ReadOnly dati As String = Path.Combine(Scratch, "config", "torsalor24")

    Friend Shared Function Avvia() As Form1
        ' The environment and the data files are set up before the default Form1 is first reached,
        ' because that access creates the form and its load must already find the language file.
        ConfigHome("Software TorsaLor")
        Installa("001_WindowsApplication1/data/sxconf.cff", Path.Combine(dati, "sxconf.cff"))
        Installa("001_WindowsApplication1/data/supporto/Italiano_PDF.trl", Path.Combine(dati, "supporto", "Italiano_PDF.trl"))
        Dim f = WindowsApplication1.My.MyProject.Forms.Form1
        f.Show()
        Return f
    End Function

    Private Shared Function ApriImmagine(f As Form1, Optional colore As Color = Nothing) As String
        Dim img = Immagine("foto001.png", colore)
        Using d As New Dialogs(img)
            f.ApriToolStripMenuItem.PerformClick()
        End Using
        Return img
    End Function

    Private Shared Function PdfEsportato(f As Form1, nome As String) As String
        Dim pdf = NuovoFile(nome)
        ' Dialogs records every message box, so any message during the export fails the test;
        ' NuovoFile has removed any older file of that name, so the PDF read afterwards comes from
        ' this export.
        Using d As New Dialogs(pdf)
            f.Button4.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Return pdf
    End Function

    ''' <summary>
    ''' lig holds one entry per line of Italiano_PDF.trl, so its length equals the file's line
    ''' count; entries 31 and 13 are the texts these two controls show.
    ''' </summary>
    <Fact>
    Public Sub Language_is_read_from_the_installed_files()
        Dim f = Avvia()
        Assert.Equal("Italiano", Module1.lingua)
        Assert.Equal(3, Module1.c_lingua)
        Assert.Equal(File.ReadAllLines(Path.Combine(dati, "supporto", "Italiano_PDF.trl")).Length, Module1.lig.Length)
        Assert.Equal(Module1.lig(31), f.ToolStripButton2.Text)
        Assert.Equal(Module1.lig(13) & " PDF", f.Label2.Text)
    End Sub

    <Fact>
    Public Sub A_cancelled_open_dialog_drops_the_picture()
        Dim f = Avvia()
        ApriImmagine(f)
        ' No path is queued, so Dialogs answers the open dialog with Cancel and the picture name
        ' goes back to empty.
        Using d As New Dialogs()
            f.ApriToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal("", Module1.n_immagine)
    End Sub

    <Fact>
    Public Sub Opened_picture_is_saved_in_the_chosen_format_with_its_proportions()
        Dim f = Avvia()
        Dim img = ApriImmagine(f)
        Assert.Equal(img, Module1.n_immagine)
        Assert.NotNull(f.PictureBox1.Image)
        Dim salvata = NuovoFile("salvata.jpeg")
        f.SaveFileDialog1.FilterIndex = 2
        Using d As New Dialogs(salvata)
            f.Button2.PerformClick()
        End Using
        Dim testa = File.ReadAllBytes(salvata).Take(3).ToArray()
        ' Filter 2 of the save dialog gives a JPEG, and FF D8 FF is the start-of-image marker that
        ' opens every JPEG.
        Assert.Equal(New Byte() {&HFF, &HD8, &HFF}, testa)
        Using b As New Bitmap(salvata)
            ' The 400 x 300 picture gives 1.333, which lies inside 4:3 ± 6 % (1.253 to 1.413).
            ProporzioniDellaFoto(New Rectangle(0, 0, b.Width, b.Height))
        End Using
    End Sub

    <Fact>
    Public Sub Mirror_and_flip_after_a_save_reach_the_next_save()
        Dim f = Avvia()
        ApriImmagine(f)
        Dim prima = NuovoFile("prima.png")
        Dim girata = NuovoFile("girata.png")
        ' A first save comes before the mirror and the flip, so the test shows that edits made
        ' after a save reach the next save.
        f.SaveFileDialog1.FilterIndex = 3
        Using d As New Dialogs(prima)
            f.Button2.PerformClick()
        End Using
        f.Button12.PerformClick()
        f.Button11.PerformClick()
        Using d As New Dialogs(girata)
            f.Button2.PerformClick()
        End Using
        Using b As New Bitmap(girata)
            ' The blue quarter starts at the top left (0, 0, 200 x 150); mirrored and flipped it
            ' must sit at the bottom right, so on 400 x 300 its box starts at X ≥ 198 and Y ≥ 148.
            Dim blu = Riquadro(b, Color.Blue)
            Assert.InRange(blu.X, b.Width \ 2 - 2, b.Width)
            Assert.InRange(blu.Y, b.Height \ 2 - 2, b.Height)
        End Using
    End Sub

    <Fact>
    Public Sub Pdf_export_has_one_page_of_the_format_with_the_picture_and_the_titles()
        Dim f = Avvia()
        ApriImmagine(f)
        ' The page is checked against A5; CheckBox2 decides whether the expected A5 is turned to
        ' landscape.
        f.combo_format.SelectedIndex = 5
        f.CheckBox1.Checked = True
        f.TextBox1.Text = "Titolo di prova"
        f.TextBox2.Text = "Un paragrafo"
        Dim pdf = PdfEsportato(f, "export.pdf")
        Dim r As New PdfReader(pdf)
        Assert.Equal(1, r.NumberOfPages)
        Dim pagina = r.GetPageSizeWithRotation(1)
        Dim a5 = If(f.CheckBox2.Checked, iTextSharp.text.PageSize.A5.Rotate(), iTextSharp.text.PageSize.A5)
        Assert.Equal(a5.Width, pagina.Width)
        Assert.Equal(a5.Height, pagina.Height)
        Dim contenuto = System.Text.Encoding.ASCII.GetString(r.GetPageContent(1))
        Assert.Contains("Titolo di prova", contenuto)
        Assert.Contains("Un paragrafo", contenuto)
        ' Red covers the whole picture except the blue quarter, so the box around the red pixels
        ' is the whole picture at 4:3, at any scale pdftoppm renders.
        ProporzioniDellaFoto(Riquadro(Ambiente.Pagina(pdf), Color.Red))
        Assert.True(f.Button9.Enabled)
        ' Set back so that the next test using this Form1 starts without titles.
        f.CheckBox1.Checked = False
    End Sub

    <Fact>
    Public Sub Without_titles_the_pdf_holds_the_picture_alone()
        Dim f = Avvia()
        ApriImmagine(f)
        f.CheckBox1.Checked = False
        f.TextBox1.Text = "Non deve esserci"
        Dim pdf = PdfEsportato(f, "senza_titoli.pdf")
        Dim contenuto = System.Text.Encoding.ASCII.GetString(New PdfReader(pdf).GetPageContent(1))
        Assert.DoesNotContain("Non deve esserci", contenuto)
        ' " Do" is the PDF operator that paints an image or form object, so the picture is still
        ' drawn with no title text present.
        Assert.Contains(" Do", contenuto)
    End Sub

    <Fact>
    Public Sub A_wide_picture_with_a_margin_is_rendered_whole()
        Dim f = Avvia()
        Dim larga = NuovoFile("larga.png")
        Using b As New Bitmap(400, 100), g = Graphics.FromImage(b)
            g.Clear(Color.Red)
            b.Save(larga, Imaging.ImageFormat.Png)
        End Using
        Using d As New Dialogs(larga)
            f.ApriToolStripMenuItem.PerformClick()
        End Using
        Tests004.Sposta(f.TrackBar2, 1)
        Using b As New Bitmap(f.PictureBox1.Image)
            Dim rosso = Riquadro(b, Color.Red)
            ' A 4:1 all-red picture must still show whole with margin 1, so the ratio of the red
            ' box must stay between 3.76 and 4.24.
            Assert.InRange(rosso.Width / rosso.Height, 4 * 0.94, 4 * 1.06)
        End Using
        Tests004.Sposta(f.TrackBar2, 0)
    End Sub

    <Fact>
    Public Sub Print_after_a_preview_sends_the_fitted_picture_to_the_printer()
        Dim f = Avvia()
        ' A random colour lets StampaCon pick this test's printed page out from other prints, and
        ' inizio rules out prints made before the test began.
        Dim colore = ColoreNuovo()
        ApriImmagine(f, colore)
        Dim inizio = DateTime.UtcNow
        Using d As New Dialogs()
            ' The stampa form opens modally from Button10, and Dialogs hands it once to this
            ' action, which previews, prints and closes it.
            d.InFinestra = Sub(s)
                               Dim finestra = CType(s, stampa)
                               finestra.btnAnteprima.PerformClick()
                               finestra.btnStampa.PerformClick()
                               finestra.Close()
                           End Sub
            f.Button10.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Dim pagina = Tests004Stampa.StampaCon(colore, inizio)
        Assert.NotNull(pagina)
        ProporzioniDellaFoto(Riquadro(pagina, colore))
    End Sub

    <Fact>
    Public Sub Picture_handed_over_by_the_editor_is_loaded_at_start()
        ' The first Form1 is closed so that the next Avvia creates a new one, whose start finds
        ' the file left in temp/torsalor24/pdf.png.
        Avvia().Close()
        Dim consegna = Path.Combine(Path.GetTempPath(), "torsalor24", "pdf.png")
        Directory.CreateDirectory(Path.GetDirectoryName(consegna))
        File.Copy(Immagine("consegna.png"), consegna, True)
        Dim f = Avvia()
        Try
            Assert.Equal(consegna, Module1.n_immagine.Replace("\", "/"))
            Assert.NotNull(f.PictureBox1.Image)
        Finally
            f.Close()
        End Try
        ' Once the form has loaded the handed-over file and closed, the file must be gone.
        Assert.False(File.Exists(consegna))
    End Sub
End Class

Public Class Tests001Form4
    <Fact>
    Public Sub Merge_keeps_the_list_order_and_sums_the_pages()
        ' Avvia installs the language file, which the merge form's status texts come from.
        Tests001.Avvia()
        Dim f As New Form4()
        f.Show()
        Dim a = Tests004.Pdf("uno.pdf", "Primo 1", "Primo 2")
        Dim b = Tests004.Pdf("due.pdf", "Secondo 1")
        ' The two open dialogs take the paths in queue order, so the list holds due.pdf and then
        ' uno.pdf; Button4 with item 1 selected must put uno.pdf first.
        Using d As New Dialogs(b, a)
            f.Button1.PerformClick()
            f.Button1.PerformClick()
        End Using
        f.ListBox1.SelectedIndex = 1
        f.Button4.PerformClick()
        Assert.Equal(a, f.ListBox1.Items(0))
        Dim unito = NuovoFile("unito.pdf")
        Using d As New Dialogs(unito)
            f.Button6.PerformClick()
        End Using
        Dim r As New iTextSharp.text.pdf.PdfReader(unito)
        ' uno.pdf has 2 pages and due.pdf has 1, so the merge has 3, with "Primo 1" on page 1 and
        ' "Secondo 1" on page 3.
        Assert.Equal(3, r.NumberOfPages)
        Assert.Contains("Primo 1", System.Text.Encoding.ASCII.GetString(r.GetPageContent(1)))
        Assert.Contains("Secondo 1", System.Text.Encoding.ASCII.GetString(r.GetPageContent(3)))
        Assert.EndsWith("unito.pdf", f.ToolStripStatusLabel1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Merge_of_an_empty_list_or_an_unreadable_pdf_says_so()
        Tests001.Avvia()
        Dim f As New Form4()
        f.Show()
        ' With an empty list the merge opens no dialog and reports lig(28) in the status bar.
        f.Button6.PerformClick()
        Assert.Equal(Module1.lig(28), f.ToolStripStatusLabel1.Text)
        Dim rotto = NuovoFile("rotto.pdf")
        File.WriteAllText(rotto, "non un pdf")
        f.ListBox1.Items.Add(rotto)
        Dim unito = NuovoFile("unito_rotto.pdf")
        Using d As New Dialogs(unito)
            f.Button6.PerformClick()
        End Using
        Assert.StartsWith(Module1.lig(29), f.ToolStripStatusLabel1.Text)
        f.Close()
    End Sub
End Class
