Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' PDF pages for Form1.manda: a blank page of the chosen format, then the picture laid on it.
''' </summary>
Module PdfManipulation2

    ''' <summary>
    ''' Writes a one-page PDF of the size of pag.
    ''' </summary>
    Public Sub CreateBlankPdf(ByVal pag As iTextSharp.text.Rectangle, ByVal path As String)
        Dim doc As New Document(pag)
        Using fs As New FileStream(path, FileMode.Create)
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
            doc.Open()
            writer.PageEmpty = False
            doc.NewPage()
            doc.Close()
        End Using
    End Sub

    ''' <summary>
    ''' dst = src with the image centred on the first page at the opacity vtra (0–100), and, when
    ''' the titles are on, titolo as a heading and paragrafo as text above it.
    ''' </summary>
    Public Sub AddWatermarkImage(ByVal src As String, ByVal dst As String, ByVal img As String)
        stampa_immagine(src, dst, img, True)
    End Sub

    ''' <summary>
    ''' The "margini OFF" path: the image from the page's origin, scaled to fill the page.
    ''' </summary>
    Public Sub AddWatermarkImage0(ByVal src As String, ByVal dst As String, ByVal img As String)
        stampa_immagine(src, dst, img, False)
    End Sub

    Private Sub stampa_immagine(ByVal src As String, ByVal dst As String, ByVal img As String, ByVal centrata As Boolean)
        Dim reader As New PdfReader(src)
        Using fs As New FileStream(dst, FileMode.Create)
            Dim stamper As New PdfStamper(reader, fs)
            Dim pagina As iTextSharp.text.Rectangle = reader.GetPageSizeWithRotation(1)
            Dim immagine As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(img)
            If centrata Then
                immagine.SetAbsolutePosition((pagina.Width - immagine.ScaledWidth) / 2, (pagina.Height - immagine.ScaledHeight) / 2)
            Else
                immagine.ScaleToFit(pagina.Width, pagina.Height)
                immagine.SetAbsolutePosition(0, 0)
            End If
            Dim cb As PdfContentByte = stamper.GetOverContent(1)
            Dim stato As New PdfGState()
            stato.FillOpacity = vtra / 100
            cb.SaveState()
            cb.SetGState(stato)
            cb.AddImage(immagine)
            cb.RestoreState()
            If centrata And si_testo Then
                Dim colonna As New ColumnText(cb)
                colonna.SetSimpleColumn(36, 36, pagina.Width - 36, pagina.Height - 36)
                Dim testa As New Paragraph(titolo, FontFactory.GetFont(FontFactory.HELVETICA_BOLD, 18))
                testa.Alignment = Element.ALIGN_CENTER
                colonna.AddElement(testa)
                colonna.AddElement(New Paragraph(paragrafo, FontFactory.GetFont(FontFactory.HELVETICA, 11)))
                colonna.Go()
            End If
            stamper.Close()
        End Using
        reader.Close()
    End Sub
End Module
