Imports DocumentFormat.OpenXml.Packaging
Imports W = DocumentFormat.OpenXml.Wordprocessing
Imports Editor_Testi

''' <summary>
''' Drives the text editor's default Form1; Editor prepares each test's start, and Privato reaches
''' private members by reflection.
''' </summary>
Public Class Tests003
    ''' <summary>The command line that the editor reads at load: the program alone, as a user starts it.</summary>
    <Runtime.InteropServices.DllImport("__Internal")>
    Private Shared Function mono_runtime_set_main_args(argc As Integer, argv As String()) As Integer
    End Function

    ''' <summary>
    ''' The command line holds only the program, so no file is opened at load; Yes answers any
    ''' message box that Show or btnNuovo opens.
    ''' </summary>
    Private Shared Function Editor() As Form1
        ConfigHome("Software TorsaLor")
        mono_runtime_set_main_args(1, {"Editor Testi.exe"})
        Dim f = Editor_Testi.My.MyProject.Forms.Form1
        Using d As New Dialogs()
            d.Answer = DialogResult.Yes
            f.Show()
            f.btnNuovo.PerformClick()
        End Using
        Return f
    End Function

    Private Shared Function Box(f As Form1) As AdvancedRichTextBoxn
        Return f.AdvancedRichTextBoxn1
    End Function

    Private Shared Function Privato(f As Form1, nome As String, ParamArray argomenti() As Object) As Object
        ' GetMethod finds only non-public instance methods, so a wrong name gives Nothing and
        ' Invoke then fails; the arguments are passed in order.
        Return GetType(Form1).GetMethod(nome, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, argomenti)
    End Function

    ''' <summary>
    ''' All values are in twips (1 mm ≈ 56.7): paper 11906 x 16838 is 210 x 297 mm, A4, and margins
    ''' 1134, 567, 1701 and 850 are 20, 10, 30 and 15 mm.
    ''' </summary>
    Public Const RTF_CON_MARGINI As String = "{\rtf1\ansi\deff0\paperw11906\paperh16838\margl1134\margr567\margt1701\margb850{\fonttbl{\f0 Arial;}}\f0\fs22 Testo con margini\par}"

    <Fact>
    Public Sub Typed_text_takes_styles_alignment_and_is_counted()
        Dim f = Editor()
        Box(f).Text = "Uno due tre"
        ' Selected with the mouse (xdotool): Mono's SelectionFont then reads the text before it.
        Dim da = Box(f).PointToScreen(Box(f).GetPositionFromCharIndex(4))
        Dim a = Box(f).PointToScreen(Box(f).GetPositionFromCharIndex(7))
        Process.Start("xdotool", String.Format("mousemove {0} {1} mousedown 1 mousemove {2} {1} mouseup 1", da.X + 1, da.Y + 5, a.X)).WaitForExit()
        ' Waits up to 200 × 20 ms, about 4 s, for the drag to reach the box.
        For i = 1 To 200
            If Box(f).SelectedText = "due" Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        Assert.Equal("due", Box(f).SelectedText)
        ' One button is pressed twice, and the asserts read back bold and italic on, underline off
        ' and centre alignment.
        f.ToolStripButton4.PerformClick()
        f.ToolStripButton5.PerformClick()
        f.ToolStripButton6.PerformClick()
        f.ToolStripButton6.PerformClick()
        f.ToolStripButton2.PerformClick()
        Box(f).Select(4, 3)
        Assert.True(Box(f).SelectionFont.Bold And Box(f).SelectionFont.Italic)
        Assert.False(Box(f).SelectionFont.Underline)
        Assert.Equal(HorizontalAlignment.Center, Box(f).SelectionAlignment)
        Privato(f, "AggiornaContatori")
        ' "Uno due tre" has 3 words and 11 characters.
        Assert.Contains("Parole: 3  |  Caratteri: 11", f.lblContatore.Text)
        f.Width += 40
        ' Resizing the form must not lose the selection.
        Assert.Equal("due", Box(f).SelectedText)
    End Sub

    <Fact>
    Public Sub Margin_typed_in_the_panel_is_applied_and_saved()
        Dim f = Editor()
        Box(f).Text = "Testo"
        f.numMargineSinistro.Value = 30
        Privato(f, "AggiornaContatori")
        ' The code uses 57 twips per mm, so 30 mm is saved as \margl1710.
        Assert.Equal(30D, f.numMargineSinistro.Value)
        Dim rtf = NuovoFile("margine.rtf")
        Using d As New Dialogs(rtf)
            f.SalvaToolStripMenuItem.PerformClick()
        End Using
        Assert.Contains("\margl1710", File.ReadAllText(rtf))
        Assert.DoesNotContain("\lndscpsxn", File.ReadAllText(rtf))
    End Sub

    <Fact>
    Public Sub Find_selects_the_word_and_replace_changes_it_an_empty_word_is_refused()
        Dim f = Editor()
        Box(f).Text = "il gatto e il cane"
        Box(f).Select(0, 0)
        ' The search ignores case, so "CANE" selects "cane".
        f.txtCerca.Text = "CANE"
        f.txtSostituisci.Text = "topo"
        f.btnCerca.PerformClick()
        Assert.Equal("cane", Box(f).SelectedText)
        Using d As New Dialogs()
            f.btnSostituisci.PerformClick()
            Assert.Equal({"Nessun riscontro trovato nel testo."}, d.Messages)
        End Using
        Assert.Equal("il gatto e il topo", Box(f).Text)
        f.txtCerca.Text = ""
        Using d As New Dialogs()
            f.btnCerca.PerformClick()
            Assert.Equal({"Inserisci una parola da cercare."}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub Saved_rtf_and_txt_open_again_with_the_same_text()
        Dim f = Editor()
        Box(f).Text = "Riga uno" & vbLf & "Riga due"
        Dim rtf = NuovoFile("editor.rtf")
        Dim txt = NuovoFile("editor.txt")
        ' "|3" makes the second save use file type 3 of the dialog's filter for the .txt.
        Using d As New Dialogs(rtf, txt & "|3")
            f.SalvaToolStripMenuItem.PerformClick()
            f.SalvaToolStripMenuItem.PerformClick()
            Assert.Equal({"File salvato con successo!", "File salvato con successo!"}, d.Messages)
        End Using
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        ' Carriage returns and trailing line feeds are removed before comparing the saved text.
        Assert.Equal("Riga uno" & vbLf & "Riga due", File.ReadAllText(txt).Replace(vbCr, "").TrimEnd(ControlChars.Lf))
        For Each nome In {rtf, txt}
            Box(f).Text = ""
            Using d As New Dialogs(nome & If(nome = txt, "|2", ""))
                f.ApriToolStripMenuIte.PerformClick()
                Assert.Empty(d.Messages)
            End Using
            Assert.Equal("Riga uno" & vbLf & "Riga due", Box(f).Text.TrimEnd(ControlChars.Lf))
        Next
    End Sub

    <Fact>
    Public Sub Opened_rtf_sets_the_margins_and_the_document_information()
        Dim f = Editor()
        Dim rtf = NuovoFile("margini.rtf")
        File.WriteAllText(rtf, RTF_CON_MARGINI)
        Using d As New Dialogs(rtf)
            f.ApriToolStripMenuIte.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        ' The twips in RTF_CON_MARGINI read back as 20, 10, 30 and 15 mm.
        Assert.Equal({20D, 10D, 30D, 15D}, {f.numMargineSinistro.Value, f.numMargineDestro.Value, f.numMargineSuperiore.Value, f.numMargineInferiore.Value})
        Using d As New Dialogs()
            f.INFODocumentoToolStripMenuItem1.PerformClick()
            f.InfoMarginiToolStripMenuItem.PerformClick()
            ' Messages(0) comes from the document information item and Messages(1) from the
            ' margins item.
            Assert.Contains("Formato stimato: A4", d.Messages(0))
            Assert.Contains("Sinistro: 20 mm", d.Messages(1))
        End Using
        Assert.Contains("Testo con margini", Box(f).Text)
    End Sub

    <Fact>
    Public Sub Dropped_file_and_recent_files_reopen_the_document_and_survive_a_restart()
        Dim f = Editor()
        Dim rtf = NuovoFile("trascinato.rtf")
        File.WriteAllText(rtf, RTF_CON_MARGINI)
        Dim dati As New DataObject(DataFormats.FileDrop, New String() {rtf})
        ' The drop handler is called directly with a FileDrop holding one path; DragEventArgs gets
        ' key state 0, point 0,0, and Copy as both the allowed and the chosen effect.
        Privato(f, "AdvancedRichTextBoxn1_DragDrop", Box(f), New DragEventArgs(dati, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Contains("Testo con margini", Box(f).Text)
        Assert.Equal(rtf, Editor_Testi.My.MySettings.Default.FileRecenti(0))
        ' A new MySettings reads what was stored, which shows that the recent list was saved under
        ' the XDG_DATA_HOME that ConfigHome set.
        Dim riavvio As New Editor_Testi.My.MySettings()
        Assert.Equal(rtf, riavvio.FileRecenti(0))
        Box(f).Text = ""
        ' The box is emptied first, so the text that reappears can only come from the recent-file
        ' item.
        f.MenuFileRecenti.DropDownItems(0).PerformClick()
        Assert.Contains("Testo con margini", Box(f).Text)
    End Sub

    <Fact>
    Public Sub Recent_list_keeps_five_without_repeats()
        Dim f = Editor()
        ' Seven adds leave 7, 6, 5, 4, 3, newest first; adding 5 again moves it to the front with
        ' no second copy, giving 5, 7, 6, 4, 3.
        For i = 1 To 7
            f.Agg("/tmp/recente" & i & ".rtf")
        Next
        f.Agg("/tmp/recente5.rtf")
        Dim lista = Editor_Testi.My.MySettings.Default.FileRecenti.Cast(Of String)().ToArray()
        Assert.Equal({"/tmp/recente5.rtf", "/tmp/recente7.rtf", "/tmp/recente6.rtf", "/tmp/recente4.rtf", "/tmp/recente3.rtf"}, lista)
        Assert.Equal(5, f.MenuFileRecenti.DropDownItems.Count)
    End Sub

    <Fact>
    Public Sub Docx_export_keeps_paragraphs_and_bold_runs()
        Dim f = Editor()
        Box(f).Text = "Primo paragrafo" & vbLf & "Secondo in grassetto"
        Box(f).Select(Box(f).Text.IndexOf("grassetto"), "grassetto".Length)
        ' Only "grassetto" is selected when the button is pressed, so it must be the only bold
        ' run.
        f.ToolStripButton4.PerformClick()
        Dim docx = NuovoFile("export.docx")
        Using d As New Dialogs(docx)
            f.FILEDOCX.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Using doc = WordprocessingDocument.Open(docx, False)
            Dim paragrafi = doc.MainDocumentPart.Document.Body.Elements(Of W.Paragraph)().ToList()
            Assert.Equal({"Primo paragrafo", "Secondo in grassetto"}, paragrafi.Select(Function(p) p.InnerText).ToArray())
            Dim grassetto = paragrafi(1).Elements(Of W.Run)().Where(Function(r) r.RunProperties?.Bold IsNot Nothing).Select(Function(r) r.InnerText)
            Assert.Equal({"grassetto"}, grassetto.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub Imported_docx_shows_its_text_and_bold_without_the_converter_line()
        Dim f = Editor()
        Dim origine = NuovoFile("importa.docx")
        Using doc = WordprocessingDocument.Create(origine, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            Dim grassetto As New W.Run(New W.RunProperties(New W.Bold()), New W.Text("Mario Rossi"))
            ' Space Preserve keeps the trailing space of "Gentile " in the docx.
            Dim corpo As New W.Body(New W.Paragraph(New W.Run(New W.Text("Gentile ") With {.Space = DocumentFormat.OpenXml.SpaceProcessingModeValues.Preserve}), grassetto), New W.Paragraph(New W.Run(New W.Text("Seconda riga"))))
            doc.AddMainDocumentPart().Document = New W.Document(corpo)
        End Using
        Dim rtf = NuovoFile("importato.rtf")
        Using d As New Dialogs(origine & "|2", rtf)
            f.impot_doc.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("Gentile Mario Rossi" & vbLf & "Seconda riga", Box(f).Text.TrimEnd(ControlChars.Lf))
        Box(f).Select(Box(f).Text.IndexOf("Mario"), "Mario Rossi".Length)
        Assert.True(Box(f).SelectionFont.Bold)
        Box(f).Select(0, "Gentile".Length)
        Assert.False(Box(f).SelectionFont.Bold)
    End Sub

    <Fact>
    Public Sub Supporti_app_start_the_programs_beside_the_editor()
        Dim f = Editor()
        ' The log is deleted first, so only the starts made by this test are counted.
        If File.Exists(DESKTOP_LOG) Then File.Delete(DESKTOP_LOG)
        f.CalcolatriceToolStripMenuItem.PerformClick()
        f.TabellaToolStripMenuItem.PerformClick()
        f.VerificaFiscaleToolStripMenuItem.PerformClick()
        For i = 1 To 50
            If File.Exists(DESKTOP_LOG) AndAlso File.ReadAllLines(DESKTOP_LOG).Length >= 3 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Dim avviati = File.ReadAllText(DESKTOP_LOG)
        For Each programma In {"calcolatore.exe", "simple tabel.exe", "verifica fiscale.exe"}
            Assert.Contains("started " & programma, avviati)
        Next
    End Sub
End Class
