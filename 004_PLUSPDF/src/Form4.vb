' Stamps a watermark onto every page of a PDF, walking the user through four buttons in order:
' source PDF (Button2), watermark file (Button4), output path (Button5), then processing
' (Button3). Each step enables only the next button, so processing runs only after all three paths
' are filled. Shared settings poslogo, centrato, ruota, vtra, scala, xpos and ypos, bound to the
' controls, pick the route. With poslogo 0 elabora overlays page one of a watermark PDF. Otherwise
' the image goes through elabora1, or to PdfManipulation2.AddWatermarkImage when centrato is set.
' On success the output file is opened with its associated program.
Imports iTextSharp
Imports iTextSharp.text.pdf
Imports System.IO

Public Class Form4
    ''' <summary>
    ''' Source PDF path. Button5 compares it with savefil to refuse writing over the file being
    ''' read.
    ''' </summary>
    Dim origine As String
    ''' <summary>
    ''' Watermark path: a PDF when poslogo is 0, otherwise an image file.
    ''' </summary>
    Dim filigrana As String
    ''' <summary>
    ''' Output path, left empty when the save dialog yields no usable name.
    ''' </summary>
    Dim savefil As String
    ''' <summary>
    ''' Set True by the open routines when the dialog is cancelled or gives no name, and by
    ''' elabora and elabora1 when they fail; callers read this field, not the function's return
    ''' value.
    ''' </summary>
    Dim vero As Boolean

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' All three paths are cleared first, so a new run never reuses files from an earlier one.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' APRI FILE origine
        vero = False
        origine = ""
        filigrana = ""
        savefil = ""
        vero = False
        Try
            ToolStripStatusLabel1.Text = lig(64)
            apri_origine()
            ' vero still False means a name was chosen, so the watermark step unlocks and the
            ' source button locks until processing or a reset.
            If vero = False Then
                Button4.Enabled = True ' ABILITA PULSANTE FILIGRANA
                ToolStripStatusLabel1.Text = lig(67)
                Button2.Enabled = False ' DISABILITA PULSANTE
                TextBox3.Text = origine
            Else
                Button4.Enabled = False
                TextBox3.Text = ""
            End If
        Catch ex As Exception
            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Sub

    Private Function apri_origine() As Boolean

        Try
            OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            origine = OpenFileDialog1.FileName
            ' The check against the control's own name also treats a name that was never replaced
            ' as a cancel.
            If origine = "OpenFileDialog1" Or origine = "" Then
                vero = True
                Exit Function
            End If
        Catch ex As Exception
            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Function

    ''' <summary>
    ''' The filter follows poslogo: 0 allows only PDFs, for elabora; any other value allows raster
    ''' images, which elabora1 loads with Image.GetInstance.
    ''' </summary>
    Private Function apri_filigrana() As Boolean
        Try
            If poslogo = 0 Then
                OpenFileDialog2.Filter = "File PDF (*.pdf)|*.pdf"
            Else
                OpenFileDialog2.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.gif"
            End If
            OpenFileDialog2.FileName = ""
            OpenFileDialog2.ShowDialog()
            filigrana = OpenFileDialog2.FileName
            If filigrana = "OpenFileDialog2" Or filigrana = "" Then
                vero = True
            End If
        Catch ex As Exception
            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Function

    ''' <summary>
    ''' Never sets vero on a cancel; Button5 checks savefil for an empty string instead.
    ''' </summary>
    Private Function salva_file() As Boolean

        Try
            SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            savefil = SaveFileDialog1.FileName
            If savefil = "SaveFileDialog1" Then
                savefil = ""
            End If
        Catch ex As Exception
            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = False
        End Try
    End Function

    ''' <summary>
    ''' Overlays page one of the watermark PDF on each source page and writes the result to savefil.
    ''' </summary>
    Private Sub elabora()
        Try
            Dim pdfReader As New iTextSharp.text.pdf.PdfReader(origine)
            Dim theImportedPdf As PdfReader
            ' The watermark is read before the output is created: one that can't be read leaves no file.
            theImportedPdf = New iTextSharp.text.pdf.PdfReader(filigrana)
            Dim pdfStamper As New iTextSharp.text.pdf.PdfStamper(pdfReader, New System.IO.FileStream(savefil, System.IO.FileMode.Create))

            Dim overContent As iTextSharp.text.pdf.PdfContentByte
            Dim n As Integer
            Dim i As Integer
            n = pdfReader.NumberOfPages
            ' iTextSharp numbers pages from 1, so a 3-page source gets three stamped copies of the
            ' watermark page.
            For i = 1 To n Step 1
                overContent = pdfStamper.GetOverContent(i)
                ' DIPENDE DALL'ORDINE IN CUI SONO MESSE LE ROUTINE IN CONTENT SE SOVRAPPORRE O SOTTOPORRE
                Dim gstate As New iTextSharp.text.pdf.PdfGState
                ' vtra comes from TrackBar1 divided by 100, e.g. a value of 40 gives 0.4 opacity.
                gstate.FillOpacity = vtra 'trasp
                overContent.SetGState(gstate)
                ' The imported page is drawn at its own size with its lower-left corner at the
                ' page origin, whatever size the source page has.
                overContent.AddTemplate(pdfStamper.GetImportedPage(theImportedPdf, 1), 0, 0)
            Next i
            pdfStamper.FormFlattening = True
            ' Closing the stamper writes the output, so it must come before closing the readers it
            ' draws from, the imported watermark included.
            pdfStamper.Close()
            pdfReader.Close()
            theImportedPdf.Close()
            MessageBox.Show(lig(36), lig(46), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' True here makes Button3 stop before opening an output that may be missing or
            ' incomplete.
            vero = True
        End Try
    End Sub
    ''' <summary>
    ''' Scales the watermark image to each page, places it at xpos, ypos and draws it over the page
    ''' with opacity vtra.
    ''' </summary>
    Private Sub elabora1()
        Try
            Dim pdfReader As New iTextSharp.text.pdf.PdfReader(origine)
            ' The image is read before the output is created: one that can't be read leaves no file.
            Dim Im_filigrana As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(filigrana)
            Dim pdfStamper As New iTextSharp.text.pdf.PdfStamper(pdfReader, New System.IO.FileStream(savefil, System.IO.FileMode.Create))
            Dim overContent As iTextSharp.text.pdf.PdfContentByte
            ' scala is the raw TrackBar2 value, used as a percentage.
            Im_filigrana.ScalePercent(scala)
            Dim percentuale As Single
            Dim page As iTextSharp.text.Rectangle
            Dim i As Integer = 1
            Dim n As Integer
            n = pdfReader.NumberOfPages
            Dim gstate As PdfGState
            For i = 1 To n Step 1
                Im_filigrana.Alignment = 1
                page = pdfReader.GetPageSize(i)
                ' The longer side sets the scale. ScaledWidth and ScaledHeight reflect the last
                ' ScalePercent call, so each page starts again from the one made before the loop.
                Im_filigrana.ScalePercent(scala)
                ' Worked case: scala 50 and an 800x400 image give a scaled 400x200, wider than
                ' tall, so on a 595-wide page percentuale = 595 / 400 * 50 = 74.375, making the
                ' image 595 wide.
                If Im_filigrana.ScaledWidth >= Im_filigrana.ScaledHeight Then
                    percentuale = page.Width / Im_filigrana.ScaledWidth * scala
                Else
                    percentuale = page.Height / Im_filigrana.ScaledHeight * scala
                End If
                If ruota <> 0 Then
                    ' iTextSharp takes Rotation in radians, so 1.571 is about a quarter turn.
                    Im_filigrana.Rotation = 1.571F
                End If
                Im_filigrana.ScalePercent(percentuale)
                Im_filigrana.Alignment = 1
                ' DIPENDE DALL'ORDINE IN CUI SONO MESSE LE ROUTINE IN CONTENT SE SOVRAPPORRE O SOTTOPORRE
                Im_filigrana.SetAbsolutePosition(xpos, ypos)
                overContent = pdfStamper.GetOverContent(i)
                ' A fresh graphics state per page, so each page's over content gets its own
                ' opacity setting.
                gstate = New iTextSharp.text.pdf.PdfGState
                gstate.FillOpacity = vtra 'trasp
                overContent.SetGState(gstate)
                overContent.AddImage(Im_filigrana)
            Next i
            pdfStamper.FormFlattening = True
            pdfStamper.Close()
            pdfReader.Close()
            MessageBox.Show(lig(36), lig(46), MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception

            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
            vero = True
        End Try
    End Sub

    ''' <summary>
    ''' Pushes the shared settings into the controls, then eli clears the chosen files, since
    ''' switching between PDF and image watermarks changes which files are valid.
    ''' </summary>
    Private Sub settin1()
        Try
            TrackBar1.Value = CInt(vtra * 100)
            CheckBox2.Checked = ruota
            CheckBox3.Checked = centrato
            TextBox1.Text = Str(xpos)
            TextBox2.Text = Str(ypos)
            ' Implicit conversion: a poslogo of 0 disables the group and any other value enables
            ' it.
            GroupBox1.Enabled = poslogo
            eli()
        Catch ex As Exception

            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Like settin1, but sets the radio buttons from poslogo instead of clearing paths. Changing a
    ''' radio button's Checked raises its CheckedChanged handler, which rewrites poslogo and runs
    ''' settin1.
    ''' </summary>
    Private Sub settin()
        Try
            TrackBar1.Value = CInt(vtra * 100)
            CheckBox2.Checked = ruota
            CheckBox3.Checked = centrato
            TextBox1.Text = Str(xpos)
            TextBox2.Text = Str(ypos)
            GroupBox1.Enabled = poslogo
            If poslogo = 0 Then
                RadioButton1.Checked = True
                RadioButton2.Checked = False
            Else
                RadioButton2.Checked = True
                RadioButton1.Checked = False
            End If
        Catch ex As Exception

            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Resets to the first step; unlike eli it shows "...." placeholders in the path boxes.
    ''' </summary>
    Private Sub rese()
        origine = ""
        filigrana = ""
        savefil = ""
        Button4.Enabled = False
        Button5.Enabled = False
        Button3.Enabled = False
        Button2.Enabled = True
        TextBox3.Text = "...."
        TextBox4.Text = "...."
        TextBox5.Text = "...."

    End Sub

    ''' <summary>
    ''' Captions are loaded before rese and settin, so the reset and the settings land on a labelled
    ''' form.
    ''' </summary>
    Private Sub Form4_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = lig(46)
        CARICA_FORM4()
        rese()
        settin()
    End Sub

    ''' <summary>
    ''' The three conditions exclude each other, so exactly one routine runs: poslogo 0 uses
    ''' elabora, and with poslogo 1 a centrato of 0 uses elabora1 and any other value uses
    ''' PdfManipulation2.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        ' ELABORAZIONE
        vero = False
        If poslogo = 0 Then
            elabora()
        End If
        If poslogo <> 0 And centrato = 0 Then
            elabora1()
        End If
        If poslogo <> 0 And centrato <> 0 Then
            PdfManipulation2.AddWatermarkImage(origine, savefil, filigrana)
        End If
        ' vero is cleared above, so only a failure reported by elabora or elabora1 stops the
        ' output from being opened.
        If vero Then Exit Sub
        ante = savefil
        ' url.dll's FileProtocolHandler opens the file with whatever program the system associates
        ' with its type.
        Shell("rundll32.exe url.dll,FileProtocolHandler " & ante, AppWinStyle.NormalNoFocus)
        ' Only the source button stays enabled; the paths are kept until Button2 clears them for
        ' the next run.
        Button3.Enabled = False

        Button4.Enabled = False
        Button5.Enabled = False
        Button2.Enabled = True ' ABILITA PULSANTE
        ToolStripStatusLabel1.Text = "....."
    End Sub

    ''' <summary>
    ''' Both branches open the same dialog; only the status text differs, while apri_filigrana picks
    ''' the filter from poslogo.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' APRI FILE filigrana
        vero = False
        TextBox4.Text = ""
        If poslogo = 0 Then
            ToolStripStatusLabel1.Text = lig(65)
            apri_filigrana()
        Else
            ToolStripStatusLabel1.Text = lig(66)
            apri_filigrana()
        End If

        If vero = False Then
            Button5.Enabled = True ' ABILITA PULSANTE SALVA
            ToolStripStatusLabel1.Text = lig(67)
            Button4.Enabled = False ' DISABILITA PULSANTE
            TextBox4.Text = filigrana
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' APRI FILE DA CREARE
        Try
            TextBox5.Text = ""
            salva_file()
            If savefil = "" Then
                Exit Sub
            End If
            ' The stamper opens savefil with FileMode.Create, which would truncate the source
            ' while it is still being read.
            If savefil = origine Then
                MessageBox.Show(lig(94), lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
            Button3.Enabled = True ' ABILITA PULSANTE ELABORA
            ToolStripStatusLabel1.Text = lig(51) & " " & lig(77)
            Button5.Enabled = False ' DISABILITA PULSANTE
            TextBox5.Text = savefil
        Catch ex As Exception

            ' handle error
            MessageBox.Show("Error: " & ex.Message, lig(46), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        ' ruota is set from a Boolean; elabora1 only tests whether it differs from 0.
        ruota = CheckBox2.Checked
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        centrato = CheckBox3.Checked
        accendi_off()
    End Sub
    ''' <summary>
    ''' Centred mode disables the rotation box, the watermark type choice and Panel1. Button3 then
    ''' passes only the three paths to PdfManipulation2.
    ''' </summary>
    Private Sub accendi_off()
        Dim gg As Boolean
        If centrato = 0 Then
            gg = True
        Else
            gg = False
        End If
        CheckBox2.Enabled = gg
        RadioButton1.Enabled = gg
        RadioButton2.Enabled = gg
        Panel1.Enabled = gg
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        poslogo = 0 'False
        settin1()
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        poslogo = 1 'True
        settin1()
    End Sub

    Private Sub TrackBar1_Scroll_1(sender As Object, e As EventArgs) Handles TrackBar1.Scroll
        ' Maps the 0–100 track bar to an opacity from 0 to 1, e.g. 75 gives 0.75.
        vtra = TrackBar1.Value / 100
    End Sub

    Private Sub TrackBar2_Scroll_1(sender As Object, e As EventArgs) Handles TrackBar2.Scroll
        scala = TrackBar2.Value
    End Sub

    Private Sub TextBox1_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' Val reads a leading number and returns 0 for text that doesn't start with one, so a
        ' blank box puts the image at the page edge.
        xpos = Val(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged_1(sender As Object, e As EventArgs) Handles TextBox2.TextChanged
        ypos = Val(TextBox2.Text)
    End Sub
    ''' <summary>
    ''' Clears the paths and returns to the first step; also reached from the toolbar and from every
    ''' settin1 call.
    ''' </summary>
    Private Sub eli()
        origine = ""
        filigrana = ""
        savefil = ""
        Button2.Enabled = True ' ABILITA PULSANTE
        Button5.Enabled = False ' DISABILITA PULSANTE
        Button4.Enabled = False
        Button3.Enabled = False
        TextBox3.Text = ""
        TextBox4.Text = ""
        TextBox5.Text = ""
    End Sub

    Private Sub ToolStripDropDownButton1_Click(sender As Object, e As EventArgs) Handles ToolStripDropDownButton1.Click
        eli()
    End Sub

    ''' <summary>
    ''' Sets every caption from lig by index; Label1 is assigned twice with the same text.
    ''' </summary>
    Private Sub CARICA_FORM4()
        Try
            ToolStripDropDownButton1.Text = lig(82)
            Button1.Text = lig(9)
            Button2.Text = lig(75)
            Button4.Text = lig(76)
            Button5.Text = lig(77)
            Button3.Text = lig(51) & " " & lig(77)

            Label1.Text = lig(40)
            CheckBox2.Text = lig(78)
            CheckBox3.Text = lig(80)
            GroupBox1.Text = lig(41)
            RadioButton1.Text = "File PDF"
            RadioButton2.Text = "File " & lig(26)
            Label1.Text = lig(40)
        Catch ex As Exception
            ' handle error
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
End Class
