Imports System.Drawing.Imaging
Imports System.IO

''' <summary>
''' Page images: the sheet of a print preview saved as a picture, and pictures scaled for the
''' editor.
''' </summary>
Module IMMAGINE

    ''' <summary>
    ''' Saves the preview's page, the sheet alone without the grey surround, as an image of the type
    ''' the extension names (png, jpg, bmp).
    ''' </summary>
    Public Sub CatturaEAsportaPaginaPura(ByVal anteprima As PrintPreviewControl, ByVal percorso As String)
        Dim doc As Printing.PrintDocument = anteprima.Document
        If doc Is Nothing Then Throw New InvalidOperationException("Nessuna anteprima da salvare.")
        Dim controllore As New Printing.PreviewPrintController()
        Dim prima As Printing.PrintController = doc.PrintController
        doc.PrintController = controllore
        Try
            doc.Print()
        Finally
            doc.PrintController = prima
        End Try
        Dim pagine() As Printing.PreviewPageInfo = controllore.GetPreviewPageInfo()
        Dim n As Integer = Math.Min(Math.Max(anteprima.StartPage, 0), pagine.Length - 1)
        Dim foglio As Image = pagine(n).Image
        Dim misura As Size = pagine(n).PhysicalSize
        Using pagina As New Bitmap(misura.Width, misura.Height)
            Using g As Graphics = Graphics.FromImage(pagina)
                g.Clear(Color.White)
                g.DrawImage(foglio, 0, 0, misura.Width, misura.Height)
            End Using
            pagina.Save(percorso, FormatoDa(percorso))
        End Using
    End Sub

    Private Function FormatoDa(ByVal percorso As String) As ImageFormat
        Select Case Path.GetExtension(percorso).ToLowerInvariant()
            Case ".jpg", ".jpeg"
                Return ImageFormat.Jpeg
            Case ".bmp"
                Return ImageFormat.Bmp
            Case Else
                Return ImageFormat.Png
        End Select
    End Function

    ''' <summary>The image scaled to the width given, its aspect kept.</summary>
    Public Function RidimensionaImmaginePerLarghezza(ByVal immagine As Image, ByVal larghezza As Integer) As Image
        Dim altezza As Integer = Math.Max(1, CInt(immagine.Height * larghezza / immagine.Width))
        Dim nuova As New Bitmap(larghezza, altezza)
        Using g As Graphics = Graphics.FromImage(nuova)
            g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            g.DrawImage(immagine, 0, 0, larghezza, altezza)
        End Using
        Return nuova
    End Function
End Module
