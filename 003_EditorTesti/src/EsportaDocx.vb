Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' File DOCX: the editor's paragraphs written as a Word document, each run with its font style.
''' </summary>
Module EsportaDocx

    ''' <summary>
    ''' The text becomes one Word paragraph per line. SelectionFont is probed one character at a
    ''' time, and characters in the same font are grouped into runs. Only font name, size and style
    ''' are written, and the caret is left at 0 afterwards.
    ''' </summary>
    Public Sub EsportaRichTextBoxInDocx(ByVal rtb As RichTextBox, ByVal percorso As String)
        Using documento As WordprocessingDocument = WordprocessingDocument.Create(percorso, WordprocessingDocumentType.Document)
            Dim principale As MainDocumentPart = documento.AddMainDocumentPart()
            Dim corpo As New Body()
            Dim inizio As Integer = 0
            ' inizio is the index of each line's first character and advances by the line length
            ' plus 1 for the Lf. Lines "ab" and "c" start at 0 and 3.
            For Each riga As String In rtb.Text.Split(ControlChars.Lf)
                Dim paragrafo As New Paragraph()
                Dim i As Integer = 0
                While i < riga.Length
                    ' A run is a stretch of characters with the same font style.
                    rtb.Select(inizio + i, 1)
                    Dim carattere As System.Drawing.Font = rtb.SelectionFont
                    ' j moves forward until the font changes. In "abC" with only C bold, this
                    ' gives the runs "ab" and "C".
                    Dim j As Integer = i + 1
                    While j < riga.Length
                        rtb.Select(inizio + j, 1)
                        If Not StessoStile(carattere, rtb.SelectionFont) Then Exit While
                        j += 1
                    End While
                    paragrafo.AppendChild(Segmento(riga.Substring(i, j - i), carattere))
                    i = j
                End While
                corpo.AppendChild(paragrafo)
                inizio += riga.Length + 1
            Next
            rtb.Select(0, 0)
            principale.Document = New Document(corpo)
            principale.Document.Save()
        End Using
    End Sub

    Private Function StessoStile(ByVal a As System.Drawing.Font, ByVal b As System.Drawing.Font) As Boolean
        ' Two Nothing fonts count as equal, while Nothing compared with a real font counts as
        ' different.
        If a Is Nothing Or b Is Nothing Then Return a Is b
        Return a.Style = b.Style AndAlso a.Name = b.Name AndAlso a.Size = b.Size
    End Function

    Private Function Segmento(ByVal testo As String, ByVal carattere As System.Drawing.Font) As Run
        Dim proprieta As New RunProperties()
        If carattere IsNot Nothing Then
            proprieta.AppendChild(New RunFonts() With {.Ascii = carattere.Name, .HighAnsi = carattere.Name})
            If carattere.Bold Then proprieta.AppendChild(New Bold())
            If carattere.Italic Then proprieta.AppendChild(New Italic())
            If carattere.Underline Then proprieta.AppendChild(New Underline() With {.Val = UnderlineValues.Single})
            If carattere.Strikeout Then proprieta.AppendChild(New Strike())
            ' FontSize is in half-points, so 11 pt is written as "22", and 10.5 pt as 21.
            proprieta.AppendChild(New FontSize() With {.Val = CInt(carattere.SizeInPoints * 2).ToString()})
        End If
        ' Preserve keeps the spaces at the start and end of a run.
        Return New Run(proprieta, New Text(testo) With {.Space = SpaceProcessingModeValues.Preserve})
    End Function
End Module
