' Stand-in for iTextSharp 5's iTextSharp.text.pdf.parser.PdfTextExtractor (not served for the LGPL
' iTextSharp): the one member that PLUS PDF calls. The page is copied out of the reader into a
' one-page PDF in memory and its text is read by PdfPig, in content order.
Imports System.IO
Imports UglyToad.PdfPig.DocumentLayoutAnalysis.TextExtractor

Namespace iTextSharp.text.pdf.parser
    Public NotInheritable Class PdfTextExtractor
        Private Sub New()
        End Sub

        Public Shared Function GetTextFromPage(ByVal reader As Global.iTextSharp.text.pdf.PdfReader, ByVal pageNumber As Integer) As String
            Using memoria As New MemoryStream()
                Dim doc As New Global.iTextSharp.text.Document()
                Dim copia As New Global.iTextSharp.text.pdf.PdfCopy(doc, memoria)
                doc.Open()
                copia.AddPage(copia.GetImportedPage(reader, pageNumber))
                doc.Close()
                Using pdf As UglyToad.PdfPig.PdfDocument = UglyToad.PdfPig.PdfDocument.Open(memoria.ToArray())
                    Return ContentOrderTextExtractor.GetText(pdf.GetPage(1))
                End Using
            End Using
        End Function
    End Class
End Namespace
