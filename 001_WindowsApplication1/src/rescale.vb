Imports System.Drawing.Drawing2D

Module rescale

    Public h_or As Integer
    Public w_or As Integer
    ''' <summary>
    ''' On success the input bitmap is disposed, so callers must not use it afterwards; on an error
    ''' it is returned undisposed. w_or and h_or receive the final size.
    ''' </summary>
    Function IngAC_IMMAGINE_RIDIMENSIONA(ByVal Immagine As System.Drawing.Bitmap, ByVal N_Dim_X As Integer, ByVal N_Dim_Y As Integer, Optional ByVal preserveAspectRatio As Boolean = True) As System.Drawing.Bitmap

        Try

            'Ingrandisce o riduce un immagine 
            'bitmap convertita con la funzione 'BitmapToByte'
            '
            'Dato: Immagine (System.Drawing.Bitmap)
            '      N_Dim_X     (dimensione in 'X' in numero INTEGER)
            '      N_Dim_Y     (dimensione in 'Y' in numero INTEGER)
            '      preserveAspectRatio (TRUE  = Mantiene le proporzioni)
            '                          (FALSE = Non mantiene le proporzioni)
            '
            '
            'Restituisce: una System.Drawing.Bitmap ridimensionata
            'Su Errore: Restituisce l'immagine originale
            '
            'Note: Non usare 'Dim variabile as System.Drawing.Bitmap' prima
            '      di inizializzarle con questa funzione se no darà un 'err 91 variabile non inizializzata'
            '------------------------------------------------------------------------------------------------


            'calcolo le dimensioni dell'immagine da ridimensionare
            '-----------------------------------------------------
            If preserveAspectRatio = True Then

                'calcolo dimensioni Source
                '-------------------------
                Dim int_SourceWidth As Integer = Immagine.Width
                Dim int_SourceHeight As Integer = Immagine.Height

                'calcolo dimensioni Source convertite in float
                '---------------------------------------------
                Dim float_SourceWidth As Single = int_SourceWidth
                Dim float_SourceHeight As Single = int_SourceHeight

                'torno al Source
                '---------------
                Dim nPercentW As Single = (N_Dim_X / float_SourceWidth)
                Dim nPercentH As Single = (N_Dim_Y / float_SourceHeight)

                Dim nPercent As Single = 0

                ' The smaller ratio keeps both sides inside the box: 800x600 into 400x400 gives
                ' 0.5 and 0.667, so 0.5 and a 400x300 result.
                If nPercentH < nPercentW Then
                    nPercent = nPercentH
                Else
                    nPercent = nPercentW
                End If

                '\/ ottengo le nuove dimensioni
                N_Dim_X = CType((float_SourceWidth * nPercent), Int32)
                N_Dim_Y = CType((float_SourceHeight * nPercent), Int32)

            End If

            'ridimensioni l'immagine impostando la risoluzione
            '-------------------------------------------------
            Dim MioBit As System.Drawing.Image

            MioBit = New System.Drawing.Bitmap(N_Dim_X, N_Dim_Y)

            'scala l'immagine in output al 100%
            '----------------------------------
            Using Gr As Drawing.Graphics = Drawing.Graphics.FromImage(MioBit)
                Gr.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                Gr.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                Gr.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic

                'mantenendo aspetto e ridimensionando
                '------------------------------------
                Gr.DrawImage(Immagine, 0, 0, N_Dim_X, N_Dim_Y)
                w_or = N_Dim_X
                h_or = N_Dim_Y
            End Using

            ' Disposed only after DrawImage has read its pixels.
            Immagine.Dispose()

            'Restituisco l'immagine ridimensionata
            '-------------------------------------
            Return CType(MioBit, System.Drawing.Bitmap)


            'FINE
            '----------------------------------------------------------------
        Catch
            MessageBox.Show("Errore...")
            Return Immagine
        End Try

    End Function

    ''' <summary>
    ''' ax and ay are converted to Integer when passed on, rounding to nearest.
    ''' </summary>
    Public Function resc(ByVal ax As Single, ByVal ay As Single) As System.Drawing.Bitmap
       
        Dim MyImg As Image
        Dim w_disp As Single
        Dim h_disp As Single
        Dim pos_x As Integer
        Dim pos_y As Integer
        ' The canvas takes the size of the im_ori control, not of its image, and starts
        ' transparent.
        MyImg = New Bitmap(Form1.im_ori.Width, Form1.im_ori.Height)

        Dim destGraphics As Graphics = Graphics.FromImage(MyImg)

        Try
            With destGraphics
                .CompositingQuality = CompositingQuality.HighQuality
                .SmoothingMode = SmoothingMode.HighQuality
                .InterpolationMode = InterpolationMode.HighQualityBicubic

                ' A margi above 1 shrinks the picture and leaves empty bands on the right and
                ' bottom: 1000x800 with margi 1.25 draws 800x640, leaving 200 and 160 pixels.
                w_disp = (Form1.im_ori.Width / Module1.margi)
                h_disp = (Form1.im_ori.Height / Module1.margi)
                pos_y = 0
                pos_x = 0
                ' The image is stretched to w_disp by h_disp whatever its own size, so its
                ' proportions follow the control's.
                destGraphics.DrawImage(Form1.im_ori.Image, pos_x, pos_y, w_disp, h_disp)

            End With
        Finally
            ' The Graphics is released before the bitmap is handed on, because
            ' IngAC_IMMAGINE_RIDIMENSIONA disposes MyImg.
            If Not destGraphics Is Nothing Then
                destGraphics.Dispose()
            End If
        End Try
        Return IngAC_IMMAGINE_RIDIMENSIONA(MyImg, ax, ay, True)
    End Function
End Module
