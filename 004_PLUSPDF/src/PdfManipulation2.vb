Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' PDF writing for Form2 (text to PDF), Form4 (centred image watermark) and Form8 (image stamp).
''' </summary>
Module PdfManipulation2

    ''' <summary>
    ''' Writes testo_nuovo into a PDF of the page size given, on as many pages as it needs.
    ''' </summary>
    Public Sub xCreateBlankPdf(ByVal page As iTextSharp.text.Rectangle, ByVal path As String)
        Dim doc As New Document(page)
        Using fs As New FileStream(path, FileMode.Create)
            PdfWriter.GetInstance(doc, fs)
            doc.Open()
            doc.Add(New Paragraph(testo_nuovo, FontFactory.GetFont(FontFactory.HELVETICA, 11)))
            doc.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Writes dst: every page of origine with the image filigrana centred on it at opacity vtra
    ''' (0–1), then says whether it succeeded, as Form4's other routines do.
    ''' </summary>
    Public Sub AddWatermarkImage(ByVal origine As String, ByVal dst As String, ByVal filigrana As String)
        Try
            Dim reader As New PdfReader(origine)
            ' The image is read before dst is created: a picture that can't be read leaves no file.
            Dim immagine As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(filigrana)
            Using fs As New FileStream(dst, FileMode.Create)
                Dim stamper As New PdfStamper(reader, fs)
                For i As Integer = 1 To reader.NumberOfPages
                    Dim pagina As iTextSharp.text.Rectangle = reader.GetPageSizeWithRotation(i)
                    immagine.SetAbsolutePosition((pagina.Width - immagine.ScaledWidth) / 2, (pagina.Height - immagine.ScaledHeight) / 2)
                    disegna(stamper.GetOverContent(i), immagine, vtra)
                Next
                stamper.Close()
            End Using
            reader.Close()
            MessageBox.Show(lig(36), lig(46), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Writes nuovo: origi with the image stamped at pla (PDF points from the bottom-left) in the
    ''' size given, at opacity vtra1 (1–100), on the pages listed, or on every page for Nothing.
    ''' </summary>
    Public Sub AddImageToPage(ByVal origi As String, ByVal nuovo As String, ByVal immagine As String, ByVal pla As Point, ByVal misura As Size, ByVal pagine() As Integer)
        Dim reader As New PdfReader(origi)
        Using fs As New FileStream(nuovo, FileMode.Create)
            Dim stamper As New PdfStamper(reader, fs)
            Dim img As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(immagine)
            img.ScaleAbsolute(misura.Width, misura.Height)
            img.SetAbsolutePosition(pla.X, pla.Y)
            For i As Integer = 1 To reader.NumberOfPages
                If pagine Is Nothing OrElse Array.IndexOf(pagine, i) >= 0 Then
                    disegna(stamper.GetOverContent(i), img, vtra1 / 100)
                End If
            Next
            stamper.Close()
        End Using
        reader.Close()
    End Sub

    Private Sub disegna(ByVal cb As PdfContentByte, ByVal img As iTextSharp.text.Image, ByVal opacita As Single)
        Dim stato As New PdfGState()
        stato.FillOpacity = opacita
        cb.SaveState()
        cb.SetGState(stato)
        cb.AddImage(img)
        cb.RestoreState()
    End Sub
End Module
