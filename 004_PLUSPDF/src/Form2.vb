' Loads the text of a PDF into a printable rich-text editor, where it can be edited, formatted,
' given scaled images, saved as RTF, TXT or PDF, or printed. Opening a PDF (fai) or an RTF/TXT
' file fills RichTextBoxPrintCtrl1, and acce or acceX then turns the editing controls on and
' starts Timer1. Each timer tick keeps cut, copy, paste, undo and redo in step with the selection,
' the clipboard and the undo stack. The fields dx, sx and inter hold indent, right margin and
' character offset; scri shows them in three toolbar boxes, and clicking a box reads its value
' back. Printing goes through PrintDocument1, with stamp0 carrying the character position from one
' page to the next.
Imports System.IO
Imports System.IO.StringReader
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.xml
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports System.IO.File
Public Class Form2
    ''' <summary>
    ''' Pixel size passed as both width and height to the image-resize helper in immagi; 128 at
    ''' load, changed to 128, 256, 512 or 1024 by the size menu items.
    ''' </summary>
    Private grande As Long

    ''' <summary>
    ''' Turns the document-dependent controls on or off together, refreshes the margin boxes, and
    ''' starts or stops Timer1; with acc False the timer stops, so the edit buttons keep their last
    ''' state until the next enabling call.
    ''' </summary>
    Private Sub acce(ByVal acc As Boolean)
        ChangeToolStripMenuItem.Enabled = acc
        ViewToolStripMenuItem.Enabled = acc
        RTFToolStripMenuItem.Enabled = acc
        ToolStripDropDownButton1.Enabled = acc
        ToolStripButton2.Enabled = acc
        ToolStripButton3.Enabled = acc
        ToolStripButton13.Enabled = acc
        ToolStripSplitButton1.Enabled = acc
        ToolStripButton4.Enabled = acc
        ToolStripButton5.Enabled = acc
        ToolStripButton6.Enabled = acc
        ToolStripButton7.Enabled = acc
        ToolStripButton8.Enabled = acc
        ToolStripButton9.Enabled = acc
        ToolStripButton10.Enabled = acc
        ToolStripButton11.Enabled = acc
        ToolStripTextBox1.Enabled = acc
        ToolStripTextBox2.Enabled = acc
        ToolStripTextBox3.Enabled = acc
        ToolStripMenuItem8.Enabled = acc
        ToolStripMenuItem9.Enabled = acc
        scri()
        Timer1.Enabled = acc


    End Sub

    ''' <summary>
    ''' Same set as acce, but ToolStripButton3 (open file in external viewer) is always left
    ''' disabled; since the TextChanged handler calls this, any edit disables that button until
    ''' acce(True) runs again.
    ''' </summary>
    Private Sub acceX(ByVal acc As Boolean)
        ChangeToolStripMenuItem.Enabled = acc
        ViewToolStripMenuItem.Enabled = acc
        RTFToolStripMenuItem.Enabled = acc
        ToolStripDropDownButton1.Enabled = acc
        ToolStripButton2.Enabled = acc
        ToolStripButton13.Enabled = acc
        ToolStripSplitButton1.Enabled = acc
        ToolStripButton4.Enabled = acc
        ToolStripButton5.Enabled = acc
        ToolStripButton6.Enabled = acc
        ToolStripButton7.Enabled = acc
        ToolStripButton8.Enabled = acc
        ToolStripButton9.Enabled = acc
        ToolStripButton10.Enabled = acc
        ToolStripButton11.Enabled = acc
        ToolStripTextBox1.Enabled = acc
        ToolStripTextBox2.Enabled = acc
        ToolStripTextBox3.Enabled = acc
        ToolStripMenuItem8.Enabled = acc
        ToolStripMenuItem9.Enabled = acc
        ToolStripButton3.Enabled = False
        scri()
        Timer1.Enabled = acc
    End Sub
    ''' <summary>
    ''' Str puts a leading space before non-negative numbers, e.g. Str(20) gives " 20"; Val ignores
    ''' that space when the boxes are read back.
    ''' </summary>
    Private Sub scri()
        ToolStripTextBox1.Text = Str(dx)
        ToolStripTextBox2.Text = Str(sx)
        ToolStripTextBox3.Text = Str(inter)
    End Sub
   
    ''' <summary>
    ''' FilterIndex is 1-based, so 1 is the RTF entry and 2 the TXT entry of the filter string; a
    ''' cancelled dialog leaves FileName empty and nothing is saved.
    ''' </summary>
    Private Sub salva()
        Dim a As Integer, nome As String = ""
        SaveFileDialog1.Filter = "File RTF (*.rtf)|*.rtf|File Testo TXT (*.txt)|*.txt"
        SaveFileDialog1.FilterIndex = 1
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        a = SaveFileDialog1.FilterIndex
        nome = SaveFileDialog1.FileName
        ' The control's own name as a file name is treated the same as no name.
        If nome = "SaveFileDialog1" Then nome = ""
        If nome <> "" Then
            Select Case a
                Case 2
                    RichTextBoxPrintCtrl1.SaveFile(nome, RichTextBoxStreamType.PlainText)
                Case 1

                    RichTextBoxPrintCtrl1.SaveFile(nome, RichTextBoxStreamType.RichText)

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Captions and the printer list are filled first; the layout defaults are then set before
    ''' acce(False), so scri shows 20, 600 and 2 in the toolbar boxes.
    ''' </summary>
    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = lig(43)
            carica_menu()
            leggi_printer()
            RichTextBoxPrintCtrl1.Clear()
            RichTextBoxPrintCtrl1.Visible = True

            nform = 2
            sx = 600       'right margin  RichTextBoxPrintCtrl1.RightMargin
            dx = 20
            inter = 2.0F  ' interlinea stampa
            grande = 128
            ' SelectionCharOffset takes an integer, so inter (a Single) is applied as a whole
            ' number.
            RichTextBoxPrintCtrl1.SelectionCharOffset = 2
            RichTextBoxPrintCtrl1.RightMargin = sx
            RichTextBoxPrintCtrl1.SelectionIndent = dx
            acce(False)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(43), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        fai()
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click

        salva()

    End Sub

  
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click


        ' Zoom grows by 0.1 per click only while below 3.0, e.g. 1.0 becomes 1.1; the same bounds
        ' are repeated in the other zoom handlers.
        If RichTextBoxPrintCtrl1.ZoomFactor < 3.0! Then
            RichTextBoxPrintCtrl1.ZoomFactor += 0.1
        End If


    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        ' Zoom shrinks by 0.1 only while above 1.0, so it never drops below normal size through
        ' this command.
        If RichTextBoxPrintCtrl1.ZoomFactor > 1.0! Then
            RichTextBoxPrintCtrl1.ZoomFactor -= 0.1
        End If

    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.Undo()

    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.Redo()

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.Copy()

    End Sub

    ''' <summary>
    ''' Paste can change the text, so the controls are re-enabled afterwards through acceX.
    ''' </summary>
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Try
            RichTextBoxPrintCtrl1.Paste()
            acceX(True)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(45), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
 

    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.Cut()

    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        uscita()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        RichTextBoxPrintCtrl1.Undo()

    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        RichTextBoxPrintCtrl1.Redo()

    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        RichTextBoxPrintCtrl1.Cut()

    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        RichTextBoxPrintCtrl1.Copy()

    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        RichTextBoxPrintCtrl1.Paste()

    End Sub

    Private Sub ZoomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem.Click
        If RichTextBoxPrintCtrl1.ZoomFactor < 3.0! Then
            RichTextBoxPrintCtrl1.ZoomFactor += 0.1
        End If

    End Sub

    Private Sub ZoomToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem1.Click
        If RichTextBoxPrintCtrl1.ZoomFactor > 1.0! Then
            RichTextBoxPrintCtrl1.ZoomFactor -= 0.1
        End If

    End Sub

    Private Sub SelezionaTuttoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaTuttoToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.SelectAll()

    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        RichTextBoxPrintCtrl1.SelectAll()

    End Sub

    ''' <summary>
    ''' Opens any chosen file with the program the shell associates with it, through rundll32 and
    ''' url.dll's FileProtocolHandler; Shell is called with Wait False, so control returns at once
    ''' while that program starts without focus.
    ''' </summary>
    Private Sub anteprima()
        ' ANTEPRIMA
        Try


            OpenFileDialog1.Filter = "File (*.*)|*.*"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName = "" Then Exit Sub
            Dim miobat_apri_prog As String
            ' The path is kept in ante as well as being used for the command line.
            ante = OpenFileDialog1.FileName
            miobat_apri_prog = "rundll32.exe url.dll,FileProtocolHandler " & ante
            Shell(miobat_apri_prog, AppWinStyle.NormalNoFocus, False)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(45), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        anteprima()

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        fai()

    End Sub
    ''' <summary>
    ''' Reads every page of the chosen PDF with iTextSharp and replaces the editor text with the
    ''' pages' extracted text, joined with no separator between pages.
    ''' </summary>
    Private Sub fai()
        Try
            ' apre file pdf
            Dim nome As String = ""
            ' Cleared first so a cancelled or failed open leaves no earlier file name in miofile;
            ' filen, by contrast, takes the dialog value even when it is empty.
            miofile = "" 'reinizializza
            OpenFileDialog1.Filter = "PDF Document (*.pdf)|*.pdf*"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            nome = OpenFileDialog1.FileName
            filen = OpenFileDialog1.FileName
            Me.Refresh()
            If nome = "OpenFileDialog1" Then nome = ""
            If nome <> "" Then
                miofile = nome
                Me.Cursor = Cursors.WaitCursor
                RichTextBoxPrintCtrl1.Clear()
                Dim reader As iTextSharp.text.pdf.PdfReader = New iTextSharp.text.pdf.PdfReader(nome)
                Dim page As Integer
                Dim utf8str As String = ""
                Try
                    ' iTextSharp numbers pages from 1, so the loop runs from 1 to NumberOfPages
                    ' inclusive.
                    For page = 1 To reader.NumberOfPages
                        Dim contents As String = iTextSharp.text.pdf.parser.PdfTextExtractor.GetTextFromPage(reader, page)
                        utf8str += contents
                    Next
                Finally
                    ' Runs in Finally so the reader's file is released even if extraction of a
                    ' page throws.
                    reader.Close()
                End Try

                ' Setting Text raises TextChanged, whose acceX(True) disables ToolStripButton3;
                ' acce(True) runs after it and enables that button again, so this order matters.
                RichTextBoxPrintCtrl1.Text = utf8str
                acce(True)
            Else
                MessageBox.Show(lig(35))
            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' The cursor is reset here as well, because an exception skips the reset after the If
            ' block.
            Me.Cursor = Cursors.Default
            ChangeToolStripMenuItem.Enabled = False
            MessageBox.Show(lig(35))
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        salva()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        anteprima()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        uscita()
        Exit Sub

    End Sub
    ''' <summary>
    ''' Copies the editor text to the clipboard so it outlives the form, resets the layout values to
    ''' the load defaults, disables the controls, closes Dialog1 if open, and closes this form.
    ''' </summary>
    Private Sub uscita()
        Try
            ' Clipboard.SetText throws on an empty string, so with an empty editor the resets
            ' below are skipped and the Catch closes the form directly.
            Clipboard.SetText(RichTextBoxPrintCtrl1.Text)
            nform = 2
            sx = 600       'right margin  RichTextBoxPrintCtrl1.RightMargin
            dx = 20
            inter = 2.0F  ' interlinea stampa
            RichTextBoxPrintCtrl1.SelectionCharOffset = 2
            RichTextBoxPrintCtrl1.RightMargin = sx
            RichTextBoxPrintCtrl1.SelectionIndent = dx
            acce(False)

            ' Clear runs after acce(False); if there was text, the resulting TextChanged calls
            ' acceX(True) before the form closes.
            RichTextBoxPrintCtrl1.Clear()
            Dim nomef As String = "Dialog1"
            ' Dialog1 is only closed and disposed when VerificaFormAperto reports a form by that
            ' name.
            If VerificaFormAperto(nomef) Then
                Dialog1.Close()
                Dialog1.Dispose()
            Else

            End If

            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        RichTextBoxPrintCtrl1.Undo()

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        RichTextBoxPrintCtrl1.Redo()

    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        RichTextBoxPrintCtrl1.Cut()

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        RichTextBoxPrintCtrl1.Copy()

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        RichTextBoxPrintCtrl1.Paste()

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        RichTextBoxPrintCtrl1.SelectAll()

    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If RichTextBoxPrintCtrl1.ZoomFactor < 3.0! Then
            RichTextBoxPrintCtrl1.ZoomFactor += 0.1
        End If

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If RichTextBoxPrintCtrl1.ZoomFactor > 1.0! Then
            RichTextBoxPrintCtrl1.ZoomFactor -= 0.1
        End If

    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click
        Try
            ' Cancel leaves the selection as it is.
            If FontDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim f = FontDialog1.Font
            ' Font, colour and alignment handlers apply the choice to the current selection and
            ' then deselect, so the result is visible at once.
            RichTextBoxPrintCtrl1.SelectionFont = f
            RichTextBoxPrintCtrl1.DeselectAll()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub ColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorToolStripMenuItem.Click
        Try
            ' As with the font, Cancel leaves the selection as it is.
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim c = ColorDialog1.Color
            RichTextBoxPrintCtrl1.SelectionColor = c
            RichTextBoxPrintCtrl1.DeselectAll()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub CenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Center
        RichTextBoxPrintCtrl1.DeselectAll()
    End Sub

    Private Sub RightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Right
        RichTextBoxPrintCtrl1.DeselectAll()
    End Sub

    Private Sub LeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
        RichTextBoxPrintCtrl1.DeselectAll()
    End Sub

    ''' <summary>
    ''' Values are read only when the box is clicked, not as the user types; Val takes the leading
    ''' number, e.g. "35abc" gives 35 and plain text gives 0, and the result is stored in the
    ''' Integer field.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        dx = Val(ToolStripTextBox1.Text)
        ' Both margin and indent are applied again, so each box click reasserts the pair from the
        ' fields.
        RichTextBoxPrintCtrl1.RightMargin = sx
        RichTextBoxPrintCtrl1.SelectionIndent = dx
    End Sub

    Private Sub ToolStripTextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.Click
        sx = Val(ToolStripTextBox2.Text)
        RichTextBoxPrintCtrl1.RightMargin = sx
        RichTextBoxPrintCtrl1.SelectionIndent = dx
    End Sub

    ''' <summary>
    ''' Restores the load-time defaults, indent 20 and right margin 600, and writes them back into
    ''' the boxes.
    ''' </summary>
    Private Sub MarginSXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginSXToolStripMenuItem.Click
        RichTextBoxPrintCtrl1.RightMargin = 600
        RichTextBoxPrintCtrl1.SelectionIndent = 20
        dx = 20
        sx = 600
        scri()
    End Sub
    ''' <summary>
    ''' Indent applied through SelectionIndent and shown in ToolStripTextBox1.
    ''' </summary>
    Private dx As Integer
    ''' <summary>
    ''' Right margin applied through RightMargin and shown in ToolStripTextBox2.
    ''' </summary>
    Private sx As Integer
    ''' <summary>
    ''' File name from the last PDF open dialog, empty when that dialog was cancelled.
    ''' </summary>
    Private filen As String

    ''' <summary>
    ''' Polls the editor and the clipboard on every tick, since the control gives no single event
    ''' for selection, undo-stack and clipboard changes together.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Enable/disable Cut/Copy/Undo tool-bar buttons depending
        ' on whether Text is selected or not

        Dim si As Boolean
        If RichTextBoxPrintCtrl1.SelectionLength = 0 Then
            si = False
        Else
            si = True
        End If

        ToolStripButton6.Enabled = si
        ToolStripButton7.Enabled = si
        ' The font drop-down and split button also depend on a selection, because formatting
        ' applies to selected text.
        ToolStripDropDownButton1.Enabled = si
        ToolStripSplitButton1.Enabled = si
        CutToolStripMenuItem.Enabled = si
        CutToolStripMenuItem1.Enabled = si
        CopyToolStripMenuItem1.Enabled = si
        CopyToolStripMenuItem.Enabled = si

        If Not RichTextBoxPrintCtrl1.CanRedo Then
            RedoToolStripMenuItem1.Enabled = False
            RedoToolStripMenuItem.Enabled = False
            ToolStripButton5.Enabled = False
        Else
            RedoToolStripMenuItem1.Enabled = True
            RedoToolStripMenuItem.Enabled = True
            ToolStripButton5.Enabled = True
        End If
        If Not RichTextBoxPrintCtrl1.CanUndo Then
            ToolStripButton4.Enabled = False
            UndoToolStripMenuItem.Enabled = False
            ToolStripMenuItem1.Enabled = False
        Else
            ToolStripButton4.Enabled = True
            UndoToolStripMenuItem.Enabled = True
            ToolStripMenuItem1.Enabled = True
        End If

        ' Paste is offered only when the clipboard holds text; images are offered separately
        ' through ToolStripMenuItem11 and ToolStripMenuItem12.
        If Clipboard.GetText = "" Then
            ToolStripButton8.Enabled = False
            PasteToolStripMenuItem.Enabled = False
            PasteToolStripMenuItem1.Enabled = False
        Else
            ToolStripButton8.Enabled = True
            PasteToolStripMenuItem.Enabled = True
            PasteToolStripMenuItem1.Enabled = True
        End If
        If Clipboard.ContainsImage Then
            Dim bmp As Object = Clipboard.GetImage()
            ToolStripMenuItem11.Enabled = True
            ToolStripMenuItem12.Enabled = True

        Else
            ToolStripMenuItem11.Enabled = False
            ToolStripMenuItem12.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' Character offset for the selection, 2 by default, set from ToolStripTextBox3 and converted
    ''' to an integer when applied.
    ''' </summary>
    Private inter As Single
    Private Sub InterlineaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterlineaToolStripMenuItem.Click
        ' la interlinea è fissa ed è indipendente dalla grandezza del carattere

        RichTextBoxPrintCtrl1.SelectionCharOffset = inter
    End Sub

    Private Sub ToolStripTextBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.Click
        ' Val of a non-numeric entry gives 0, which removes the offset; a value such as 2.6 is
        ' applied as 3.
        inter = Val(ToolStripTextBox3.Text)
        RichTextBoxPrintCtrl1.SelectionCharOffset = inter
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        immagi()

    End Sub

    ''' <summary>
    ''' Loads the chosen image, resizes it to grande by grande through the resize helper, and
    ''' inserts it by putting it on the clipboard and pasting, which replaces whatever the clipboard
    ''' held before.
    ''' </summary>
    Private Sub immagi()
        Try
            OpenFileDialog1.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.tiff,*.gif,*.wmf)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.gif;*.wmf"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            Dim f3 As String = OpenFileDialog1.FileName  ' legge nome del file
            ' A file name equal to the control's name is treated as no selection and reported with
            ' a message.
            If f3 = "OpenFileDialog1" Then
                f3 = ""
                MessageBox.Show(lig(93), lig(43), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
            If f3 = "" Then Exit Sub


            Dim nn As New System.Drawing.Bitmap(f3)


            Dim nnx As System.Drawing.Bitmap = IngAC_IMMAGINE_RIDIMENSIONA(nn, grande, grande, True)

            Clipboard.SetImage(nnx)


            RichTextBoxPrintCtrl1.Paste()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(45), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        immagi()

    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        immagi()

    End Sub

    ''' <summary>
    ''' Asks for a PDF file name and calls xCreateBlankPdf with an A4 page size; testo_nuovo is
    ''' assigned the editor text just before that call.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Dim nome As String = ""
            SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            nome = SaveFileDialog1.FileName
            If nome = "SaveFileDialog1" Then nome = ""
            If nome <> "" Then
                ' The whole document is copied to the clipboard only when the clipboard holds no
                ' text; the export takes the document's own text either way.
                If Clipboard.GetText = "" Then
                    RichTextBoxPrintCtrl1.SelectAll()
                    RichTextBoxPrintCtrl1.Copy()
                    RichTextBoxPrintCtrl1.DeselectAll()

                End If
                testo_nuovo = RichTextBoxPrintCtrl1.Text
                Dim valpag As iTextSharp.text.Rectangle = iTextSharp.text.PageSize.A4
                PdfManipulation2.xCreateBlankPdf(valpag, nome)

            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(45), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the editor content as RTF under datamio &amp; "pass_rtf.rtf" and starts that file with
    ''' the shell's Print verb, so the program registered for RTF does the printing; the process
    ''' starts whatever the print dialog returned.
    ''' </summary>
    Private Sub stamp()
        Try

            Dim fileTemp As String = datamio & "pass_rtf.rtf"
            RichTextBoxPrintCtrl1.SaveFile(fileTemp)

            Dim dr As DialogResult
            dr = PrintDialog1.ShowDialog()

            If dr = DialogResult.OK Then
                ' Only an OK result copies the chosen printer settings onto PrintDocument1.
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            End If

            ' Prepara il processo
            Dim p As New Process()
            p.StartInfo.FileName = fileTemp
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            p.StartInfo.Verb = "Print"

            ' Avvia il processo
            p.Start()
            p = Nothing

        Catch ex As Exception
            MessageBox.Show(lig(96), lig(43), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Previews the document on the printer currently named in ToolStripComboBox1; the preview
    ''' drives PrintDocument1's BeginPrint and PrintPage handlers.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click

        Try
            Dim stampaAnteprima As New PrintPreviewDialog
            stampaAnteprima.Document = PrintDocument1
            PrintDocument1.PrinterSettings.PrinterName = ToolStripComboBox1.Text
            ' Mono's preview keeps its controller on the document; a new preview needs the standard one.
            PrintDocument1.PrintController = New StandardPrintController()
            stampaAnteprima.ShowDialog(Me)
        Catch ex As Exception
            MessageBox.Show(lig(96), lig(43), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Character index where the next printed page starts; reset to 0 by BeginPrint and advanced by
    ''' each PrintPage.
    ''' </summary>
    Private stamp0 As Integer = 0
    Private stamp1 As Integer
    ''' <summary>
    ''' stampa prints from stamp0 and returns the index reached; with 5000 characters and a first
    ''' page ending at 1800, the check below asks for another page starting at 1800.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' PRINT
        stamp0 = RichTextBoxPrintCtrl1.stampa(stamp0, RichTextBoxPrintCtrl1.TextLength, e)

        If stamp0 < RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        ' PRINTend
    End Sub

    ''' <summary>
    ''' Resetting here makes a print after a preview start again at the first character instead of
    ''' where the preview stopped.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' PRINT
        stamp0 = 0


        ' PRINTend
    End Sub

    ''' <summary>
    ''' The printer named in the combo box is set before the dialog opens, so page setup starts from
    ''' that printer; only OK copies the chosen settings back.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' finestra formato pagine PAGE SYTLE
        Dim pgstyle As New PageSetupDialog
        PrintDocument1.PrinterSettings.PrinterName = ToolStripComboBox1.Text
        pgstyle.Document = PrintDocument1

        If pgstyle.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                PrintDocument1.PrinterSettings = pgstyle.PrinterSettings
                PrintDocument1.DefaultPageSettings = pgstyle.PageSettings

            Catch ex As Exception
                
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads an RTF or text file into the editor; the whole file is read once as text to test its
    ''' first characters before LoadFile reads it again.
    ''' </summary>
    Private Sub OPENTXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPENTXT.Click
        Dim ofd As New OpenFileDialog
        ofd.Filter = "Rich Text Document (*.rtf)|*.rtf|All files (*.*)|*.*"
        ofd.CheckFileExists = True
        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                ' A file that does not start as RTF is read as plain text.
                RichTextBoxPrintCtrl1.LoadFile(ofd.FileName, If(File.ReadAllText(ofd.FileName).StartsWith("{\rtf"), RichTextBoxStreamType.RichText, RichTextBoxStreamType.PlainText))
                ' acceX rather than acce, so the external-viewer button stays disabled for a
                ' loaded file.
                acceX(True)
            Catch ex As Exception
            End Try
        End If


    End Sub
 
    ''' <summary>
    ''' Applies the chosen printer name to PrintDocument1 and passes it to SetDefaultPrinter; errors
    ''' are ignored.
    ''' </summary>
    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click
        Try

            PrintDocument1.PrinterSettings.PrinterName = ToolStripComboBox1.Text
            SetDefaultPrinter(ToolStripComboBox1.Text)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the combo box with every installed printer and then shows the name PrintDocument1
    ''' currently uses.
    ''' </summary>
    Private Sub leggi_printer()
        Try
            ToolStripComboBox1.Items.Clear()
            Dim printer As String
            For Each printer In Drawing.Printing.PrinterSettings.InstalledPrinters
                ToolStripComboBox1.Items.Add(printer)
            Next
            ToolStripComboBox1.Text = PrintDocument1.PrinterSettings.PrinterName

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every edit, including Clear and programmatic Text changes, so any change re-enables
    ''' the controls through acceX.
    ''' </summary>
    Private Sub RichTextBoxPrintCtrl1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBoxPrintCtrl1.TextChanged
        acceX(True)

    End Sub

    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        CLIPB()

    End Sub
    ''' <summary>
    ''' Takes the clipboard image through PictureBox1, puts it back on the clipboard as a Bitmap,
    ''' and pastes it into the editor.
    ''' </summary>
    Private Sub CLIPB()
        Try
            PictureBox1.Image = Clipboard.GetImage
            Dim bmp As Bitmap = CType(PictureBox1.Image, Bitmap)
            Clipboard.SetImage(bmp)

            RichTextBoxPrintCtrl1.Paste()
            acceX(True)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(45), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        CLIPB()


    End Sub

    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        elice()
        grande = 128
        ToolStripMenuItem14.Checked = True

    End Sub
    ''' <summary>
    ''' Unchecks all four size items so the handlers below can check just one, giving the group
    ''' single-choice behaviour.
    ''' </summary>
    Private Sub elice()
        ToolStripMenuItem14.Checked = False
        ToolStripMenuItem15.Checked = False
        ToolStripMenuItem16.Checked = False
        ToolStripMenuItem17.Checked = False
    End Sub
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        elice()
        grande = 256
        ToolStripMenuItem15.Checked = True
    End Sub

    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        elice()
        grande = 512
        ToolStripMenuItem16.Checked = True
    End Sub

    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        elice()
        grande = 1024
        ToolStripMenuItem17.Checked = True
    End Sub
    ''' <summary>
    ''' Sets captions and tooltips from lig entries; several items are assigned twice, and the later
    ''' line wins, e.g. ToolStripMenuItem1 ends with lig(15) and ToolStripMenuItem4 with lig(6)
    ''' &amp; " Files".
    ''' </summary>
    Private Sub carica_menu()
        Try
            ChangeToolStripMenuItem.Text = lig(14)
            ToolStripMenuItem1.Text = lig(5)
            RedoToolStripMenuItem.Text = lig(16)

            CutToolStripMenuItem.Text = lig(17)

            CopyToolStripMenuItem.Text = lig(18)

            PasteToolStripMenuItem.Text = lig(19)

            'SELEZIONA TUTTO
            ToolStripMenuItem6.Text = lig(11)

            ToolStripMenuItem1.Text = lig(15)

            OPENTXT.Text = lig(49) & " File RTF -TXT"

            ToolStripMenuItem4.Text = lig(1)

            ToolStripButton3.Text = lig(1)
            
            RTFToolStripMenuItem.Text = lig(4)
            ToolStripButton2.Text = lig(4)
            PDFToolStripMenuItem.Text = lig(0)
            ToolStripButton1.Text = lig(0)
            
            UndoToolStripMenuItem.Text = lig(15)
            ToolStripButton4.Text = lig(15)

            ExitToolStripMenuItem.Text = lig(9)
            ToolStripButton12.Text = lig(9)
           
            SelezionaTuttoToolStripMenuItem.Text = lig(11)
            ToolStripButton9.Text = lig(11)

            RedoToolStripMenuItem1.Text = lig(16)
            ToolStripButton5.Text = lig(16)


            CutToolStripMenuItem1.Text = lig(17)
            ToolStripButton6.Text = lig(17)

            CopyToolStripMenuItem1.Text = lig(18)
            ToolStripButton7.Text = lig(18)

            PasteToolStripMenuItem1.Text = lig(19)
            ToolStripButton8.Text = lig(19)


            CenterToolStripMenuItem.Text = lig(85)
            RightToolStripMenuItem.Text = lig(86)
            LeftToolStripMenuItem.Text = lig(87)
            MarginSXToolStripMenuItem.Text = lig(90) & " Default 20x600"
            ToolStripTextBox1.ToolTipText = lig(88)
            ToolStripTextBox2.ToolTipText = lig(89)
            ToolStripSplitButton1.Text = lig(84)
            ColorToolStripMenuItem.Text = lig(83)
            InterlineaToolStripMenuItem.Text = lig(91)
            ToolStripTextBox3.ToolTipText = lig(91)

            'immagine
            ToolStripMenuItem5.Text = lig(92)
            ToolStripMenuItem7.Text = lig(92)
            ToolStripButton13.Text = lig(92)

            'stampa
            ToolStripMenuItem8.Text = lig(4) & " PDF"
            ToolStripMenuItem9.Text = lig(6) & " " & lig(95) & " RTF"
            ToolStripMenuItem4.Text = lig(6) & " Files"


        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' The dialog opens with the selection's current background colour; only OK applies a new one.
    ''' </summary>
    Private Sub ColorBackgroundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorBackgroundToolStripMenuItem.Click
        ColorDialog1.Color = RichTextBoxPrintCtrl1.SelectionBackColor
        If ColorDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                RichTextBoxPrintCtrl1.SelectionBackColor = ColorDialog1.Color
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
