' Loads a picture from a file dialog, a drag onto the preview or the clipboard, renders it to a
' PNG sized to an A0–A9 page, and exports the result as an image file or as a PDF through
' PdfManipulation2. n_immagine holds the source path; nforma, ruo and n_sca choose the page,
' orientation and scale, and TrackBar2 sets margi, the factor by which the picture shrinks inside
' its canvas. Form1_Load must run prendi before rege, because rege reads the size and scale tables
' that prendi fills. Every source change goes through format_immagine, which calls pp to write a
' numbered temp file and shows it. salva1 stores the chosen PDF path in nuovo before manda builds
' the PDF.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing

Public Class Form1
    ' fogli
    Private FIL As String
    ''' <summary>
    ''' Divisor taken from scala(n_sca) by rege; the page size in centimetres is divided by it to
    ''' get the preview size.
    ''' </summary>
    Private sca As Single

    ''' <summary>
    ''' Index into scala that mirrors scalaf.SelectedIndex; the PDF menu asks for confirmation when
    ''' it is above 2, which means scale 5 or 10.
    ''' </summary>
    Private n_sca As Integer

    ''' <summary>
    ''' Six scale steps from 0.2 to 10, filled by prendi.
    ''' </summary>
    Private scala(5) As Single
    ''' <summary>
    ''' Row 0 holds the short side and row 1 the long side, in centimetres, of A0 to A9, with the
    ''' column given by nforma; A4 is 21.0 by 29.7.
    ''' </summary>
    Private lun(1, 9) As Single
    ''' <summary>
    ''' Page index 0–9 shared by formi, lun and combo_format; carica_formato adds 10 to it for
    ''' landscape.
    ''' </summary>
    Private nforma As Integer
    Private formi(9) As String

    ''' <summary>
    ''' 0 for portrait and 1 for landscape; rege swaps the lun rows on it and pp sets it from the
    ''' picture's shape.
    ''' </summary>
    Private ruo As Integer
    ''' <summary>
    ''' Page width and height divided by sca, set by rege and read by pp and inquadra.
    ''' </summary>
    Private xxx, yyy As Single
    Private ok1 As Boolean
    Private numero As Integer
    ''' <summary>
    ''' 0 while the MarginiOFF item is checked and 1 after MarginiON; at 0, salva and manda shrink
    ''' the target by 20% and by margi, and manda chooses AddWatermarkImage rather than
    ''' AddWatermarkImage0.
    ''' </summary>
    Private senza As Integer
    ''' <summary>
    ''' Factor by which Panel4 is larger than PictureBox1: 1.2 when senza is 0 and 1.0 when it is 1.
    ''' </summary>
    Private mar As Single
    ''' <summary>
    ''' Field initialisers run before InitializeComponent, so these start from the form's default
    ''' size; form1_Resize then keeps them current.
    ''' </summary>
    Private Curwidth As Integer = Me.Width
    Private Curheight As Integer = Me.Height
    ''' <summary>
    ''' Page rectangle in points, set by carica_formato before salva and manda read it.
    ''' </summary>
    Private pag As iTextSharp.text.Rectangle
    ''' <summary>
    ''' The drag events are attached by hand here; they fire only once Form1_Load sets
    ''' PictureBox1.AllowDrop.
    ''' </summary>
    Sub New()
        MyBase.New()
        'Inizializza i componenti del form
        InitializeComponent()
        AddHandler PictureBox1.DragDrop, AddressOf Me.picturebox1_DragDrop
        AddHandler PictureBox1.DragEnter, AddressOf Me.picturebox1_DragEnter

    End Sub
    ''' <summary>
    ''' Recomputes and re-centres the preview frame for the new client size.
    ''' </summary>
    Private Sub form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        rege()
        Curheight = Me.Height
        Curwidth = Me.Width

    End Sub

    ''' <summary>
    ''' Order matters: the temp folder exists before erasefile reads it, prendi fills the tables
    ''' before rege, and acce(False) keeps the output controls off until a picture is loaded.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Dim ass1 As String
            If My.Application.Info.Title <> "" Then
                ass1 = My.Application.Info.Title
            Else
                ass1 = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
            End If
            Me.Text = ass1 & " - " & "2.0.30"

            ' All working files go under the user's temp folder; datax is the only path built on
            ' the application-data folder.
            datax = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\"
            dire = My.Computer.FileSystem.SpecialDirectories.Temp + "/"
            datamioy = My.Computer.FileSystem.SpecialDirectories.Temp + "/"
            datamio = My.Computer.FileSystem.SpecialDirectories.Temp + "/"
            ' The folder is created before erasefile so GetFiles has a directory to read. datamio
            ' ends with a separator; datamioy does not.
            System.IO.Directory.CreateDirectory(datamio & "file_pass_pdf\")
            datamio = datamio & "file_pass_pdf/"
            datamioy = datamioy & "file_pass_pdf"

            ' Removes *.bmp files left in file_pass_pdf by an earlier run.
            erasefile()

            PictureBox1.AllowDrop = True
            ' Runs before every lig(...) lookup that follows.
            recupera_lingua()
            prendi()
            ToolTip1.SetToolTip(Me.TrackBar1, lig(39))
            ToolTip1.SetToolTip(Me.TrackBar2, lig(32))
            ToolTip1.SetToolTip(Me.Button1, lig(0))
            ToolTip1.SetToolTip(Me.Button2, lig(1))
            ToolTip1.SetToolTip(Me.Button3, lig(5))
            ToolTip1.SetToolTip(Me.Button10, lig(4))
            ToolTip1.SetToolTip(Me.Button9, lig(3))
            ToolTip1.SetToolTip(Me.Button4, lig(2))
            ' Defaults: margins mode as set by MarginiOFF (mar 1.2, senza 0), scale index 3 (2.0)
            ' and A4 portrait.
            mar = 1.2
            n_sca = 3
            vtra = 100
            vtra1 = 100
            ruo = 0
            nforma = 4

            ' Setting SelectedIndex raises SelectedIndexChanged only when the value changes; the
            ' handler copies it back and calls rege.
            combo_format.SelectedIndex = nforma
            scalaf.SelectedIndex = n_sca
            acce(False)
            rege()
            controlla()

        Catch ex As Exception
            MessageBox.Show(lig(16), "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a pasted picture left in torsalor24. The png check runs second, so when both files
    ''' exist the png wins.
    ''' </summary>
    Private Sub controlla()
        Try
            ' Dir$ returns an empty string when nothing matches; Windows accepts both the \ and /
            ' separators mixed in these paths.
            If Dir$(dire & "torsalor24\pdf.bmp") <> "" Then
                ' This FromFile image locks the file until format_immagine, reached through
                ' reg_scal, disposes it as one of the previous preview images.
                Me.PictureBox1.Image = Image.FromFile(dire & "torsalor24/pdf.bmp")
                n_immagine = dire & "torsalor24/pdf.bmp"
                Button9.Enabled = False
                nuovo = ""

                ' Updates the scale label and renders the pasted picture through format_immagine.
                reg_scal()
            End If
            If Dir$(dire & "torsalor24\pdf.png") <> "" Then
                Me.PictureBox1.Image = Image.FromFile(dire & "torsalor24/pdf.png")
                n_immagine = dire & "torsalor24/pdf.png"
                Button9.Enabled = False
                nuovo = ""

                reg_scal()
            End If
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sizes the preview to the chosen page. Example: A4 portrait at scale index 3 (2.0) gives xxx
    ''' 10.5 and yyy 14.85, so PictureBox1 is 395 by 558 and Panel4 is 474 by 670 with mar 1.2.
    ''' </summary>
    Private Sub rege()
        Try
            ' Screen redraw stays frozen while the sizes change; both exits call
            ' LockWindowUpdate(0) so the window is not left locked.
            LockWindowUpdate(CLng(Me.Handle))
            sca = scala(n_sca)
            If ruo = 0 Then
                xxx = lun(0, nforma)
                yyy = lun(1, nforma)
            Else
                yyy = lun(0, nforma)
                xxx = lun(1, nforma)
            End If
            yyy = yyy / sca
            xxx = xxx / sca
            PictureBox1.Width = xxx * 37.578
            PictureBox1.Height = yyy * 37.578
            Panel4.Width = PictureBox1.Width * mar
            Panel4.Height = PictureBox1.Height * mar
            ' Changing CheckBox2 raises CheckedChanged, which calls rege once more; in that second
            ' pass ruo already matches the box, so it goes no deeper.
            If ruo = 0 Then CheckBox2.Checked = False Else CheckBox2.Checked = True
            TrackBar1.Value = vtra
            TextBox1.Enabled = si_testo
            TextBox2.Enabled = si_testo
            ' mm entrambo

            larg.Text = lig(9) & Str(xxx * sca)
            ' mm
            Alte.Text = lig(10) & Str(yyy * sca)
            ' The same value as reg_scal shows: TrackBar2.Value × 10.
            l_scala.Text = lig(32) & ": " & Str(TrackBar2.Value * 10)
            centra()
            LockWindowUpdate(0)

        Catch ex As Exception
            LockWindowUpdate(0)
        End Try
    End Sub
    ''' <summary>
    ''' Puts PictureBox1 in the middle of Panel4, then centres Panel4 inside Panel1 on each axis
    ''' where the picture fits, or pins it to 0 so scrolling starts at the top left. Example: Panel1
    ''' 800 wide and Panel4 474 wide give Left 163.
    ''' </summary>
    Private Sub centra()
        Try
            Panel4.Top = 0
            Panel4.Left = 0

            Panel4.Refresh()
            Panel1.Refresh()

            PictureBox1.Left = Panel4.Width / 2 - PictureBox1.Width / 2
            PictureBox1.Top = Panel4.Height / 2 - PictureBox1.Height / 2

            If PictureBox1.Width <= Panel1.Width Then
                Panel4.Left = Panel1.Width / 2 - Panel4.Width / 2
            Else
                Panel4.Left = 0
            End If

            If PictureBox1.Height <= Panel1.Height Then
                Panel4.Top = Panel1.Height / 2 - Panel4.Height / 2
            Else
                Panel4.Top = 0
            End If

        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills formi, lun and scala; rege reads these, so this must run before the first rege.
    ''' </summary>
    Private Sub prendi()
        Try

            formi(0) = "A0"
            lun(0, 0) = 84.1
            lun(1, 0) = 118.9
            formi(1) = "A1"
            lun(0, 1) = 59.4
            lun(1, 1) = 84.1
            formi(2) = "A2"
            lun(0, 2) = 42.0
            lun(1, 2) = 59.4
            formi(3) = "A3"
            lun(0, 3) = 29.7
            lun(1, 3) = 42.0
            formi(4) = "A4"
            lun(0, 4) = 21.0
            lun(1, 4) = 29.7
            formi(5) = "A5"
            lun(0, 5) = 14.8
            lun(1, 5) = 21.0
            formi(6) = "A6"
            lun(0, 6) = 10.5
            lun(1, 6) = 14.8
            formi(7) = "A7"
            lun(0, 7) = 7.4
            lun(1, 7) = 10.5
            formi(8) = "A8"
            lun(0, 8) = 5.2
            lun(1, 8) = 7.4
            formi(9) = "A9"
            lun(0, 9) = 3.7
            lun(1, 9) = 5.2
            ' Indexed by n_sca.
            scala(0) = 0.2
            scala(1) = 0.5
            scala(2) = 1.0
            scala(3) = 2.0
            scala(4) = 5.0
            scala(5) = 10
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Only the frame is recomputed here; the rendered picture changes size at the next
    ''' format_immagine, when pp reads the new xxx and yyy.
    ''' </summary>
    Private Sub combo_format_Click(ByVal sender As Object, ByVal e As EventArgs) Handles combo_format.SelectedIndexChanged
        nforma = combo_format.SelectedIndex
        rege()
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = False Then
            ruo = 0
        Else
            ruo = 1
        End If
        rege()
    End Sub

    Private Sub scalaf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles scalaf.SelectedIndexChanged
        n_sca = scalaf.SelectedIndex
        rege()
    End Sub
    ''' <summary>
    ''' Fits the picture inside the preview box keeping its aspect ratio, shrinking only when a side
    ''' is larger. The smaller of the two ratios decides: a 400 by 560 box and an 800 by 600 picture
    ''' give ratios 0.5 and 0.93, so the height becomes 300.
    ''' </summary>
    Public Sub inquadra()
        Dim immagineMarchio As System.Drawing.Image
        immagineMarchio = System.Drawing.Image.FromFile(n_immagine)

        'Determino il verso dell'effetto distorsione 
        Dim Rapporto_x As Double = PictureBox1.Width / immagineMarchio.Width
        Dim Rapporto_y As Double = PictureBox1.Height / immagineMarchio.Height
        Dim Dim_x As Integer = immagineMarchio.Width
        Dim Dim_y As Integer = immagineMarchio.Height
        Dim xx, yy As Integer
        xx = 0
        yy = 0
        If PictureBox1.Width < immagineMarchio.Width Or PictureBox1.Height < immagineMarchio.Height Then
            If Rapporto_x < Rapporto_y Then
                'la proporzione va fatta positivamente y--> larghezza pagina, 
                Dim_y = Rapporto_x * immagineMarchio.Height
                Dim_x = xxx
            Else
                Dim_y = yyy
                Dim_x = Rapporto_y * immagineMarchio.Width
            End If
        End If

        yy = (yyy - Dim_y) / 2
        xx = (xxx - Dim_x) / 2
    End Sub
    ''' <summary>
    ''' Renders only when the dialog returned a path; a cancelled dialog leaves n_immagine empty.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click

        ok1 = True
        apri_marchio()

        If n_immagine <> "" Then format_immagine()
    End Sub
    ''' <summary>
    ''' Writes the picture as a PNG canvas fitted to the page box, with the picture drawn at 1/margi
    ''' of that canvas. The size comes from n_immagine and the pixels from the path argument;
    ''' format_immagine passes the same file for both.
    ''' </summary>
    Public Sub pp(ByVal PathImmagineDaRidimensionare As String, ByVal PathDestinazioneIMmagineNuova As String)
        Try
            LockWindowUpdate(CLng(Me.Handle))
            ' TrackBar2 value 0 gives margi 1, and value 2 gives margi 2.
            margi = 1 + (TrackBar2.Value * 0.5)
            'LETTURA dimensione attuale immagine

            ' In pixel
            Dim BMPOriginale As New Drawing.Bitmap(PathImmagineDaRidimensionare)
            Dim immagineMarchio As System.Drawing.Image
            immagineMarchio = System.Drawing.Image.FromFile(n_immagine)
            Dim WidthAttuale As Integer = (immagineMarchio.Width * 37.578) / margi
            Dim HeightAttuale As Integer = (immagineMarchio.Height * 37.578) / margi

            ' A picture wider than tall turns the page to landscape. Example: 300 by 200 pixels at
            ' margi 1 gives 11273 by 7516, so ruo becomes 1.
            If WidthAttuale > HeightAttuale Then ruo = 1 Else ruo = 0
            ' Setting Checked raises CheckedChanged only when the value changes. That handler sets
            ' ruo again and calls rege(), which recomputes xxx and yyy and ends with
            ' LockWindowUpdate(0).
            If ruo = 0 Then CheckBox2.Checked = False Else CheckBox2.Checked = True
            ' The page size is read after the page may have turned just above.
            Dim Wpag As Single = xxx * 37.578
            Dim Hpag As Single = yyy * 37.578

            ' Continuing the example on A4 at scale 2.0: Wpag 558.0 and Hpag 394.6 give ratios
            ' 0.0495 and 0.0525, so the canvas becomes 558 by 372.
            Dim Rapporto_x As Double = Wpag / WidthAttuale
            Dim Rapporto_y As Double = Hpag / HeightAttuale
            Dim Dim_x As Integer = WidthAttuale
            Dim Dim_y As Integer = HeightAttuale
            Dim Posiz_x As Integer = 0
            Dim Posiz_y As Integer = 0
            If Wpag < WidthAttuale Or Hpag < HeightAttuale Then
                If Rapporto_x < Rapporto_y Then
                    Dim_y = Rapporto_x * HeightAttuale
                    Dim_x = Wpag
                Else
                    Dim_y = Hpag
                    Dim_x = Rapporto_y * WidthAttuale
                End If
            End If
            ' Centres a box of Dim_x/margi by Dim_y/margi on the canvas. Example: Dim_x 300 and
            ' margi 2 give Posiz_x = (300 − 150) / 2 = 75.
            Posiz_y = (Dim_y - (Dim_y / margi)) / 2
            Posiz_x = (Dim_x - (Dim_x / margi)) / 2
            Dim Canvas As New Drawing.Bitmap(Dim_x, Dim_y)
            'Sfrutto .NET GDI+ per le procedure grafiche e di inserimento dell'immagine
            Dim Gfx As Drawing.Graphics = Drawing.Graphics.FromImage(Canvas)
            ' With margi 1 the picture fills the canvas from the origin; otherwise the vertical
            ' offset is halved again. Example: Dim_y 372 and margi 2 give 93, then 46.
            If margi <= 1 Then
                Posiz_x = 0
                Posiz_y = 0
            Else
                Posiz_y = Posiz_y / 2
            End If
            Gfx.InterpolationMode = InterpolationMode.HighQualityBicubic
            ' The source rectangle is margi times the bitmap's size, so the bitmap's own pixels
            ' cover Dim_x/margi by Dim_y/margi from the offset.
            Gfx.DrawImage(BMPOriginale, New Rectangle(Posiz_x, Posiz_y, Dim_x, Dim_y), New Rectangle(0, 0, BMPOriginale.Width * margi, BMPOriginale.Height * margi), GraphicsUnit.Pixel)
            ' Any older file at the destination is removed first.
            elimina(PathDestinazioneIMmagineNuova)

            'Imposto il formato png per mantenere intatto il canale alfa della trasparenza
            Canvas.Save(PathDestinazioneIMmagineNuova, Drawing.Imaging.ImageFormat.Png)
            Gfx.Dispose()
            Canvas.Dispose()
            BMPOriginale.Dispose()
            immagineMarchio.Dispose()
            LockWindowUpdate(0)
        Catch ex As System.Exception
            LockWindowUpdate(0)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the file and ignores every error, including a missing file.
    ''' </summary>
    Private Sub elimina(ByVal PathDestinazioneIMmagineNuova As String)
        Try
            Kill(PathDestinazioneIMmagineNuova)
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Re-renders the current source: it reloads im_ori, runs pp into a new temp file, shows that
    ''' file, and only then releases the previous pictures.
    ''' </summary>
    Private Sub format_immagine()
        Try

            ' The pictures of the previous render are released once the new ones are shown.
            Dim vecchie() As Image = {im_ori.Image, PictureBox1.Image}
            ' Read from memory, so the source file stays free (a paste saves over it again).
            im_ori.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(n_immagine)))
            ' Mono does not resize a hidden AutoSize PictureBox; resc and manda read its size.
            im_ori.Size = im_ori.Image.Size
            ' numero makes each render's name unique, so pp never writes over the file the current
            ' preview still locks. Str puts a leading space before non-negative numbers: estra
            ' "foto" and numero 3 give "foto 3.bmp", which holds PNG data and which erasefile
            ' later matches.
            dtemp = datamio & estra & Str(numero) & ".bmp"
            pp(n_immagine, dtemp)
            ' FromFile keeps dtemp locked until this image is disposed by the next render.
            Me.PictureBox1.Image = System.Drawing.Image.FromFile(dtemp)
            For Each vecchia In vecchie
                If vecchia IsNot Nothing Then vecchia.Dispose()
            Next
            ' Reached only when every step above succeeded; a failure leaves the counter and the
            ' enabled controls unchanged.
            numero = numero + 1
            acce(True)
        Catch ex As System.Exception
        End Try
    End Sub
    ''' <summary>
    ''' Switches the output controls on or off together; the two text boxes follow si_testo whatever
    ''' accendi is.
    ''' </summary>
    Private Sub acce(ByVal accendi As Boolean)
        Button2.Enabled = accendi
        Button4.Enabled = accendi
        Button11.Enabled = accendi
        Button12.Enabled = accendi
        Button10.Enabled = accendi

        TextBox1.Enabled = si_testo
        TextBox2.Enabled = si_testo
        TrackBar2.Enabled = accendi
        Label1.Enabled = accendi
        ToolStripButton3.Enabled = accendi
        PDFToolStripMenuItem.Enabled = accendi
        SalvaToolStripMenuItem.Enabled = accendi
    End Sub
    ''' <summary>
    ''' n_immagine ends empty when the dialog is cancelled or returns the "OpenFileDialog1" name,
    ''' and callers test that before rendering.
    ''' </summary>
    Private Function apri_marchio() As Boolean
        Try
            OpenFileDialog1.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.gif"

            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            n_immagine = OpenFileDialog1.FileName


            ' estra is taken before the cancel check and becomes the base name of the temp render
            ' files.
            estra = Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
            If n_immagine = "OpenFileDialog1" Or n_immagine = "" Then
                n_immagine = ""
                Exit Function
            End If
            ' Any earlier PDF belongs to the previous picture, so opening it is disabled and nuovo
            ' is cleared.
            Button9.Enabled = False
            nuovo = ""

        Catch ex As System.Exception
            MessageBox.Show("Error: " & ex.Message, "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Button9.Enabled = False
            n_immagine = ""
            nuovo = ""
        End Try
    End Function
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        salva()
    End Sub
    ''' <summary>
    ''' Exports the picture at the current page size in the format picked in the dialog.
    ''' carica_formato runs first so that pag matches the current nforma and ruo.
    ''' </summary>
    Private Sub salva()
        Try
            Dim stmpnome As String = ""
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.Filter = "File BMP (*.bmp)|*.bmp|File JPEG (*.jpeg)|*.jpeg|File PNG (*.png)|*.png|File GIF (*.gif)|*.gif|File TIFF (*.tiff)|*.tiff|File WMF (*.wmf)|*.wmf|File EMF (*.emf)|*.emf"
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                stmpnome = SaveFileDialog1.FileName
                Dim formato As Integer = SaveFileDialog1.FilterIndex
                Call carica_formato()
                Dim immagine As System.Drawing.Bitmap
                Dim Wpag As Single = pag.Width
                Dim Hpag As Single = pag.Height
                If senza = 0 Then
                    ' Example: A4 portrait is 595 points wide; 80% is 476, and with margi 2 the
                    ' result is 238.
                    Wpag = Wpag - (Wpag * 0.2)
                    Hpag = Hpag - (Hpag * 0.2)
                    Wpag = Wpag / margi
                    Hpag = Hpag / margi
                End If
                immagine = rescale.resc(Wpag, Hpag)
                Pic_defo.Image = immagine
                ' FilterIndex is 1-based and follows the order of the filter string, from BMP (1)
                ' to EMF (7).
                Select Case formato
                    Case 1
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Bmp)
                    Case 2
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Jpeg)
                    Case 3
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Png)
                    Case 4
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Gif)
                    Case 5
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Tiff)
                    Case 6
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Wmf)
                    Case 7
                        Pic_defo.Image.Save(stmpnome, ImageFormat.Emf)
                End Select

                immagine.Dispose()
                Pic_defo.Dispose()

            End If
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes only the top-level *.bmp files in datamio, so passox.pdf and $$passo.png stay; the
    ''' first failed delete ends the loop quietly.
    ''' </summary>
    Private Sub erasefile()
        Try


            Dim dirinfo As DirectoryInfo
            Dim fileInfoList() As FileInfo
            dirinfo = New DirectoryInfo(datamio)
            fileInfoList = dirinfo.GetFiles("*.bmp", SearchOption.TopDirectoryOnly)

            Dim fi As FileInfo
            For Each fi In fileInfoList
                fi.Delete()
            Next


        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Cleanup on every close, including the Close called by Button3, so that path runs both
    ''' routines twice; the second pass finds little to remove and swallows errors.
    ''' </summary>
    Private Sub form1_closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing
        erasefile()
        erasebmp()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        erasefile()
        erasebmp()
        Me.Close()
    End Sub
    ''' <summary>
    ''' Deleting the pasted files keeps controlla from reloading them at the next start.
    ''' </summary>
    Private Sub erasebmp()
        Try
            PictureBox1.Dispose()
            im_ori.Dispose()

            Pic_defo.Dispose()
            If My.Computer.FileSystem.FileExists(dire & "torsalor24\pdf.bmp") Then
                My.Computer.FileSystem.DeleteFile(dire & "torsalor24\pdf.bmp")
            End If
            If My.Computer.FileSystem.FileExists(dire & "torsalor24\pdf.png") Then
                My.Computer.FileSystem.DeleteFile(dire & "torsalor24\pdf.png")
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        salva1()
    End Sub
    ''' <summary>
    ''' Maps page index and orientation onto an iTextSharp size: A4 landscape gives 14 and
    ''' A4.Rotate. An index outside 0–19 leaves pag unchanged.
    ''' </summary>
    Private Sub carica_formato()
        Try

            Dim n_for As Integer = nforma
            If ruo <> 0 Then n_for = n_for + 10

            Select Case n_for

                Case 0
                    pag = iTextSharp.text.PageSize.A0
                Case 1
                    pag = iTextSharp.text.PageSize.A1
                Case 2
                    pag = iTextSharp.text.PageSize.A2
                Case 3
                    pag = iTextSharp.text.PageSize.A3
                Case 4
                    pag = iTextSharp.text.PageSize.A4
                Case 5
                    pag = iTextSharp.text.PageSize.A5
                Case 6
                    pag = iTextSharp.text.PageSize.A6
                Case 7
                    pag = iTextSharp.text.PageSize.A7
                Case 8
                    pag = iTextSharp.text.PageSize.A8
                Case 9
                    pag = iTextSharp.text.PageSize.A9

                Case 10
                    pag = iTextSharp.text.PageSize.A0.Rotate
                Case 11
                    pag = iTextSharp.text.PageSize.A1.Rotate
                Case 12
                    pag = iTextSharp.text.PageSize.A2.Rotate
                Case 13
                    pag = iTextSharp.text.PageSize.A3.Rotate
                Case 14
                    pag = iTextSharp.text.PageSize.A4.Rotate
                Case 15
                    pag = iTextSharp.text.PageSize.A5.Rotate
                Case 16
                    pag = iTextSharp.text.PageSize.A6.Rotate
                Case 17
                    pag = iTextSharp.text.PageSize.A7.Rotate
                Case 18
                    pag = iTextSharp.text.PageSize.A8.Rotate
                Case 19
                    pag = iTextSharp.text.PageSize.A9.Rotate

            End Select

        Catch ex As System.Exception
            MessageBox.Show("Error: " & ex.Message, "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the PDF at nuovo, so it does nothing until salva1 has set that path. It draws im_ori
    ''' at 1/margi into a same-size bitmap, fits that to the page as salva does, writes a blank page
    ''' to passox.pdf and the picture to $$passo.png, and then calls one of the two watermark
    ''' methods.
    ''' </summary>
    Private Sub manda()
        Try
            If nuovo = "" Then Exit Sub
            Dim immagine As System.Drawing.Bitmap
            ' The control's size is used, which format_immagine sets equal to the image.
            Dim bm As Image = New Bitmap(im_ori.Width, im_ori.Height)
            Using g As Graphics = Graphics.FromImage(bm)
                With g
                    .CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    .SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                    .InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    Dim P_x As Single = im_ori.Width / margi
                    Dim P_y As Single = im_ori.Height / margi
                    .DrawImage(im_ori.Image, 0, 0, P_x, P_y)
                End With
            End Using
            Call carica_formato()

            Dim Wpag As Single = pag.Width
            Dim Hpag As Single = pag.Height
            If senza = 0 Then
                Wpag = Wpag - (Wpag * 0.2)
                Hpag = Hpag - (Hpag * 0.2)
                Wpag = Wpag / margi
                Hpag = Hpag / margi
            End If
            immagine = rescale.IngAC_IMMAGINE_RIDIMENSIONA(bm, Wpag, Hpag, True)

            Pic_defo.Image = immagine
            ' With text off the title becomes a single space and the paragraph becomes empty.
            If si_testo = True Then
                titolo = TextBox1.Text
                paragrafo = TextBox2.Text
            Else
                titolo = " "
                paragrafo = ""
            End If

            PdfManipulation2.CreateBlankPdf(pag, datamio & "passox.pdf")
            Pic_defo.Image.Save(datamio & "$$passo.png", ImageFormat.Png)
            If senza > 0 Then
                PdfManipulation2.AddWatermarkImage0(datamio & "passox.pdf", nuovo, datamio & "$$passo.png")
            Else
                PdfManipulation2.AddWatermarkImage(datamio & "passox.pdf", nuovo, datamio & "$$passo.png")
            End If
            ' Opening the finished PDF is allowed only after the watermark step has returned.
            Button9.Enabled = True
            immagine.Dispose()
            bm.Dispose()
            Pic_defo.Image = Nothing
        Catch ex As System.Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A cancelled dialog returns an empty name, so nuovo keeps its earlier value and manda is not
    ''' called.
    ''' </summary>
    Private Sub salva1()
        Try
            Dim stmpnome As String = ""
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            SaveFileDialog1.ShowDialog()
            stmpnome = SaveFileDialog1.FileName
            If stmpnome = "SaveFileDialog1" Then
                stmpnome = ""
                nuovo = ""
            End If
            If stmpnome <> "" Then
                nuovo = stmpnome
                manda()
            End If
        Catch ex As System.Exception
        End Try
    End Sub


    ''' <summary>
    ''' Toggles orientation; rege updates CheckBox2, whose handler sets ruo to the same value again.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ruo = 0 Then
            ruo = 1
        Else
            ruo = 0
        End If
        rege()
    End Sub

    ''' <summary>
    ''' Opens the last PDF written by manda with the program the shell associates with it.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        If nuovo <> "" Then
            ante = nuovo
            Try
                Process.Start(ante)
            Catch ex As System.Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Passes the page size in centimetres, orientation, format name and source path through shared
    ''' variables before showing the stampa dialog.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            If n_immagine <> "" Then
                lar = lun(0, nforma)
                alt = lun(1, nforma)
                ruotaz = ruo
                nomef = formi(nforma)
                stamp = n_immagine
                stampa.ShowDialog()
            End If
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub CheckBox1_CheckedChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = False Then
            si_testo = False
        Else

            si_testo = True
        End If

        TextBox1.Enabled = si_testo
        TextBox2.Enabled = si_testo
    End Sub

    ''' <summary>
    ''' Stores the value so that rege can put TrackBar1 back to it after each resize.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll


        vtra = TrackBar1.Value
    End Sub

    ''' <summary>
    ''' Only the first dropped file is used. The image loaded here becomes PictureBox1's picture,
    ''' which format_immagine disposes after the render.
    ''' </summary>
    Private Sub picturebox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        Dim pict As PictureBox = CType(sender, PictureBox)
        Dim filePaths() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If filePaths.Length = 0 Then Exit Sub
        Try

            pict.Image = Image.FromFile(filePaths(0))
            n_immagine = filePaths(0)
            Button9.Enabled = False
            nuovo = ""

            format_immagine()
        Catch ex As Exception
            MessageBox.Show(lig(18), "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Only file drops show the copy cursor; anything else is refused.
    ''' </summary>
    Private Sub picturebox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        reg_scal()
    End Sub
    ''' <summary>
    ''' The label shows TrackBar2 × 10 (3 gives 30), then the picture is rendered again with the new
    ''' margi.
    ''' </summary>
    Private Sub reg_scal()
        l_scala.Text = lig(32) & ": " & Str(TrackBar2.Value * 10)
        format_immagine()
    End Sub
    Private Sub Copia_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copia_c.Click
        Try
            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetImage(PictureBox1.Image)
        Catch ex As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Stores the clipboard picture as torsalor24\pdf.bmp so that controlla loads and renders it
    ''' the same way it does at startup.
    ''' </summary>
    Private Sub incolla_c_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles incolla_c.Click
        Try
            PIC.Image = System.Windows.Forms.Clipboard.GetImage()
            PIC.Refresh()

            System.IO.Directory.CreateDirectory(dire & "torsalor24")
            PIC.Image.Save(dire & "torsalor24/pdf.bmp", ImageFormat.Bmp)
            controlla()
        Catch ex As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' Polls the clipboard so that Paste is enabled only while it holds an image.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If System.Windows.Forms.Clipboard.ContainsImage = True Then
            incolla_c.Enabled = True
        Else
            incolla_c.Enabled = False
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Form4.ShowDialog()
    End Sub

    ''' <summary>
    ''' Margins mode: senza 0 makes the exports shrink by 20% and by margi, and mar 1.2 leaves a
    ''' border around the preview.
    ''' </summary>
    Private Sub MarginiOFFToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginiOFFToolStripMenuItem.Click

        senza = 0
        mar = 1.2
        MarginiOFFToolStripMenuItem.Checked = True
        MarginiONToolStripMenuItem.Checked = False
        MON.Visible = True
        MOFF.Visible = False
        rege()


    End Sub

    ''' <summary>
    ''' senza 1 keeps the full page size in the exports, and mar 1.0 removes the preview border.
    ''' </summary>
    Private Sub MarginiONToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginiONToolStripMenuItem.Click
        senza = 1
        mar = 1.0
        MarginiOFFToolStripMenuItem.Checked = False
        MarginiONToolStripMenuItem.Checked = True
        MON.Visible = False
        MOFF.Visible = True
        rege()
    End Sub

    Private Sub SalvaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaToolStripMenuItem.Click
        salva()
    End Sub

    ''' <summary>
    ''' At scale 5 or 10 the user must confirm with Yes before choosing the PDF file.
    ''' </summary>
    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        If n_sca > 2 Then
            Dim risposta As Microsoft.VisualBasic.MsgBoxResult
            risposta = MsgBox(lig(35) & Chr(10) & lig(36) & Chr(10) & lig(37) + Chr(10) & lig(38), MsgBoxStyle.YesNo)
            If risposta = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        salva1()
    End Sub

    ''' <summary>
    ''' Same path as Button1.
    ''' </summary>
    Private Sub ApriToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApriToolStripMenuItem.Click
        ok1 = True
        apri_marchio()
        If n_immagine <> "" Then format_immagine()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Rotate180FlipX is the same as RotateNoneFlipY, so this button flips the picture upside
        ' down.
        capovolgi(RotateFlipType.Rotate180FlipX)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Mirrors left to right.
        capovolgi(RotateFlipType.RotateNoneFlipX)
    End Sub

    ''' <summary>
    ''' Flips im_ori and the preview alike. Clones are flipped: libgdiplus ignores RotateFlip on a
    ''' bitmap that was already drawn.
    ''' </summary>
    Private Sub capovolgi(ByVal verso As RotateFlipType)
        Dim ori As Image = im_ori.Image.Clone(), vista As Image = PictureBox1.Image.Clone()
        ori.RotateFlip(verso)
        vista.RotateFlip(verso)
        ' manda draws from im_ori.Image, so the PDF takes the flip; a later format_immagine
        ' reloads the picture from its file and drops it.
        im_ori.Image = ori
        PictureBox1.Image = vista
        PictureBox1.Refresh()
    End Sub
End Class
