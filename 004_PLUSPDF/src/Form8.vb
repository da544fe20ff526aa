' Stamps an image onto a PDF through a four-step dialog: pick the source PDF, then the image, then
' the output path, then apply. Each step's button enables the next and disables itself, so the
' file paths origi, immagine and nuovo are filled in that order before Button3 reads them. The
' first page's size sets a preview sheet (foglio) whose longer side is 200 pixels, and four track
' bars move and resize the image box imm on it. On apply, the preview-pixel values are scaled to
' PDF units and passed to PdfManipulation2.AddImageToPage, the result is opened, and refre and res
' return the form to its starting state.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Class Form8

    ''' <summary>
    ''' Top-left offset of the image in preview pixels, set by TrackBar1 (x) and TrackBar2 (y).
    ''' </summary>
    Dim xx0, yy0 As Integer
    Dim origi, nuovo As String
    Dim immagine As String
    Dim page As iTextSharp.text.Rectangle
    ''' <summary>
    ''' Width and height of the source's first page in PDF units, rounded to integers.
    ''' </summary>
    Dim h, w As Integer
    ''' <summary>
    ''' Set to True by apri_origine and apri_marchio when no usable file was chosen; the button
    ''' handlers clear it first and read it afterwards.
    ''' </summary>
    Dim vero As Boolean
    ''' <summary>
    ''' Image width and height in preview pixels, from TrackBar4 and TrackBar3; 48 is the starting
    ''' size.
    ''' </summary>
    Dim larghezza, altezza As Integer
    ''' <summary>
    ''' Ratio of the page's shorter side to its longer side; it is 1 before a PDF is loaded.
    ''' </summary>
    Dim per As Single
    ''' <summary>
    ''' Preview sheet size in pixels; the longer side is always 200.
    ''' </summary>
    Dim wf, hf As Integer
    ''' <summary>
    ''' PDF units per preview pixel, horizontally (scal) and vertically (scal1).
    ''' </summary>
    Dim scal, scal1 As Single

    Private Sub Form8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CARICA_FORM8()
        res()
    End Sub
    ''' <summary>
    ''' Restores the 200x200 sheet and the 48x48 image at the origin, keeping the track bars in step
    ''' with the fields they drive.
    ''' </summary>
    Private Sub res()
        vtra1 = 50
        xx0 = 0
        yy0 = 0
        per = 1.0
        wf = 200
        hf = 200
        foglio.Width = wf
        foglio.Height = hf
        nuovo = ""
        origi = ""
        immagine = ""
        altezza = 48
        larghezza = 48
        TrackBar2.Value = 0
        TrackBar1.Value = 0
        TrackBar3.Value = 48
        TrackBar4.Value = 48
        pic()
    End Sub
    Private Sub pic()
        foglio.Width = wf
        foglio.Height = hf
        imm.Left = foglio.Left
        imm.Top = foglio.Top
        imm.Width = 48
        imm.Height = 48
    End Sub
    ''' <summary>
    ''' Sends the form back to the first step, where only Button2 is enabled. Disposing the image
    ''' releases the file that Image.FromFile holds open.
    ''' </summary>
    Private Sub refre()
        Button3.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button2.Enabled = True
        ToolStripStatusLabel1.Text = "....."
        TrackBar2.Enabled = False
        TrackBar1.Enabled = False
        TrackBar3.Enabled = False
        TrackBar4.Enabled = False
        If imm.Image IsNot Nothing Then imm.Image.Dispose()
        imm.Image = Nothing
        ToolStripDropDownButton1.Enabled = False
        scalex.Text = "....."
        res()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' Page 595x842 gives wf=141 and hf=200, so scal≈4.22 and scal1=4.21; with xx0=60,
            ' yy0=20 and a 48x48 image, the point is (152, 556) and the size is 203x202.
            scal1 = h / hf
            scal = w / wf
            Dim posy As Single
            ' PDF y runs upward from the bottom edge while the preview's runs downward from the
            ' top, so the image height and the top offset are subtracted from h; negative results
            ' are clamped to 0.
            posy = h - (altezza * scal1)
            posy = posy - (yy0 * scal1)
            If posy < 0 Then posy = 0
            Dim posx As Single
            ' Half the scaled width is subtracted from the x offset, and a zero x slider puts the
            ' image at the left edge.
            posx = (larghezza / 2) * scal
            posx = xx0 * scal - posx
            If xx0 <= 0 Then posx = 0
            Dim pla As New Point(CInt(posx), CInt(posy))
            Dim tras As New Size(CInt(larghezza * scal), CInt(altezza * scal1))
            PdfManipulation2.AddImageToPage(origi, nuovo, immagine, pla, tras, Nothing)
            ante = nuovo
            ' url.dll's FileProtocolHandler opens the new PDF in the application associated with
            ' it, without waiting for it to close.
            Shell("rundll32.exe url.dll,FileProtocolHandler " & ante, AppWinStyle.NormalNoFocus, False, -1)
            refre()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub dim_pag()
        ' Only page 1 is measured; the preview and both scale factors assume its size.
        Dim lettore As New PdfReader(origi)
        page = lettore.GetPageSize(1)
        lettore.Close()
        w = CInt(page.Width)
        h = CInt(page.Height)
        foglio_dim()
    End Sub
    ''' <summary>
    ''' Example: a landscape page of 842x595 gives wf=200, per≈0.7067 and hf=141; a square page
    ''' gives 200x200.
    ''' </summary>
    Private Sub foglio_dim()
        If w > h Then
            wf = 200
            per = h / w
            hf = CInt(wf * per)
        End If
        If w < h Then
            hf = 200
            per = w / h
            wf = CInt(hf * per)
        End If
        If w = h Then
            hf = 200
            per = 1
            wf = 200
        End If
        scalex.Text = "Size: " & Str(w) & " x " & Str(h)
        foglio.Width = wf
        foglio.Height = hf
        TrackBar2.Enabled = True
        TrackBar1.Enabled = True
        TrackBar3.Enabled = True
        TrackBar4.Enabled = True
        ' Caps the position and size sliders at the sheet's dimensions in pixels.
        TrackBar2.Maximum = hf
        TrackBar1.Maximum = wf
        TrackBar3.Maximum = hf
        TrackBar4.Maximum = wf
        scal = w / wf
        scal1 = h / hf
        r_pic()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        vero = False
        origi = ""
        immagine = ""
        nuovo = ""
        Try
            ToolStripStatusLabel1.Text = lig(64)
            apri_origine()
            If vero = False Then
                Button4.Enabled = True
                ToolStripStatusLabel1.Text = lig(67)
                Button2.Enabled = False
                TextBox3.Text = origi
                ToolStripDropDownButton1.Enabled = True
            Else
                Button4.Enabled = False
                TextBox3.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Sub
    ''' <summary>
    ''' Leaves vero True after a cancel or a read error, so Button2_Click keeps the form on the
    ''' first step.
    ''' </summary>
    Private Function apri_origine() As Boolean
        Try
            OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            origi = OpenFileDialog1.FileName
            If origi = "OpenFileDialog1" Or origi = "" Then
                vero = True
                Exit Try
            End If
            ' Reached only for a chosen file; this sizes the sheet and enables the sliders.
            dim_pag()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A source that can't be read is no choice either.
            vero = True
        End Try
    End Function

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Loads the chosen image into the preview, stays on this step if loading fails, and otherwise
    ''' enables the output step.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        vero = False
        TextBox4.Text = ""
        ToolStripStatusLabel1.Text = lig(66)
        apri_marchio()
        If vero = False Then
            Try
                ' Image.FromFile keeps the image file open while imm shows it; refre releases it.
                imm.Image = System.Drawing.Image.FromFile(immagine)
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            Button5.Enabled = True
            ToolStripStatusLabel1.Text = lig(67)
            Button4.Enabled = False
            TextBox4.Text = immagine
            r_pic()
        End If
    End Sub
    Private Function apri_marchio() As Boolean
        Try
            OpenFileDialog1.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.gif"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            immagine = OpenFileDialog1.FileName
            ' A reset FileName stays empty on cancel, and the dialog's own name is also treated as
            ' no choice.
            If immagine = "OpenFileDialog1" Or immagine = "" Then
                vero = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Function
    Private Sub eli()
        origi = ""
        immagine = ""
        nuovo = ""
        Button2.Enabled = True
        Button5.Enabled = False
        Button4.Enabled = False
        Button3.Enabled = False
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
        refre()
    End Sub
    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click
        eli()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            TextBox5.Text = ""
            salva_nuovo()
            If nuovo = "" Then
                Exit Sub
            End If
            ' Choosing the source file itself as output is rejected, and the step stays open.
            If nuovo = origi Then
                MessageBox.Show(lig(94), lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Button3.Enabled = True
            ToolStripStatusLabel1.Text = lig(51) & " " & lig(77)
            Button5.Enabled = False
            TextBox5.Text = nuovo
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Function salva_nuovo() As Boolean
        Try
            SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            nuovo = SaveFileDialog1.FileName
            ' An empty nuovo makes Button5_Click return without advancing.
            If nuovo = "SaveFileDialog1" Then nuovo = ""
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Function

    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        altezza = TrackBar3.Value
        r_pic()
    End Sub
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        larghezza = TrackBar4.Value
        r_pic()
    End Sub
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        xx0 = TrackBar1.Value
        r_pic()
    End Sub
    ''' <summary>
    ''' Positions and sizes imm from the pixel fields, each multiplied by per; at per=1 the values
    ''' are used unchanged.
    ''' </summary>
    Private Sub r_pic()
        Dim ec As Single
        ec = per
        imm.Left = CInt(xx0 * ec)
        imm.Top = CInt(yy0 * ec)
        imm.Width = CInt(larghezza * per)
        imm.Height = CInt(altezza * per)
    End Sub
    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        yy0 = TrackBar2.Value
        r_pic()
    End Sub
    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll
        ' Only stored here; res sets it back to 50.
        vtra1 = TrackBar5.Value
    End Sub
    ''' <summary>
    ''' Sets button and label captions from lig, and an exception there only shows a message box.
    ''' </summary>
    Private Sub CARICA_FORM8()
        Try
            ToolStripDropDownButton1.Text = lig(82)
            Button6.Text = lig(9)
            Button2.Text = lig(75)
            Button4.Text = lig(26) & " " & lig(100)
            Button5.Text = lig(77)
            Button3.Text = lig(51) & " " & lig(77)
            Label5.Text = lig(40)
            Label3.Text = lig(99)
            Label4.Text = lig(98)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

End Class
