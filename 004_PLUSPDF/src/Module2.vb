Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Logging
Imports System.Windows.Forms
Module Module2

    ''' <summary>
    ''' On success this disposes Immagine and returns a new bitmap. On an error before that point it
    ''' returns Immagine as passed in, so callers should use only the returned bitmap.
    ''' </summary>
    Public Function IngAC_IMMAGINE_RIDIMENSIONA(ByVal Immagine As Bitmap, ByVal N_Dim_X As Integer, ByVal N_Dim_Y As Integer, Optional ByVal preserveAspectRatio As Boolean = True) As Bitmap
        Try
            'ABBIAMO BISOGNO DI CALCOLARE LA GRANDEZZA DELLA IMMAGINE
            Dim larghezza_origine As Integer
            Dim altezza_origine As Integer
            Dim porzione_x As Single
            Dim porzione_y As Single
            Dim porzione_minima As Single
            If preserveAspectRatio = True Then
                larghezza_origine = Immagine.Width
                altezza_origine = Immagine.Height
                porzione_x = CSng(N_Dim_X) / CSng(larghezza_origine)
                porzione_y = CSng(N_Dim_Y) / CSng(altezza_origine)
                ' Taking the smaller ratio fits the image inside the box without distortion. For
                ' example, 400×200 into 100×100 gives ratios 0.25 and 0.5, so 0.25 is used and the
                ' result is 100×50.
                If porzione_y < porzione_x Then
                    porzione_minima = porzione_y
                Else
                    porzione_minima = porzione_x
                End If
                ' Assigning a Single to an Integer rounds to the nearest whole number.
                N_Dim_X = larghezza_origine * porzione_minima
                N_Dim_Y = altezza_origine * porzione_minima
            End If

            'CREIAMO UNA BITMAP PER CONTENERE LA NOSTRA IMMAGINE
            Dim BMP_Immagine_Ridimensionata As New Drawing.Bitmap(N_Dim_X, N_Dim_Y)
            'CREIAMO UN OGGETTO GDI CHE CONTERRA LA NOSTRA IMMAGINE RIDIMENSIONATA
            Using gpx As Drawing.Graphics = Drawing.Graphics.FromImage(BMP_Immagine_Ridimensionata)
                'AVVIAMO IL DISEGNO DELLA BITMAP ALLE RISOLUZIONI RICHIESTE IN X ED Y
                gpx.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                gpx.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                gpx.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                'disegnamo quindi nelle dimensioni volute
                gpx.DrawImage(Immagine, 0, 0, N_Dim_X, N_Dim_Y)
            End Using
            Immagine.Dispose()
            'RESTITUISCIAMO IN RETURN LA BITMAP RIDIMENSIONATA
            Return BMP_Immagine_Ridimensionata
        Catch ex As Exception
            MessageBox.Show("Errore...")
            Return Immagine
        End Try
    End Function
End Module
