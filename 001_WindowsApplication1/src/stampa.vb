Imports System.Drawing.Printing

Public Class stampa
    Private WithEvents documento As New Drawing.Printing.PrintDocument()
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog()
    Private fil As String

    Public Sub New()
        InitializeComponent()
        Me.Text = "Stampa Immagini"
    End Sub
    Private Sub btnAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnteprima.Click
        Try

            'sender -> l'oggetto chiamante
            'e -> tipologia di argomento che ho fornito come parametro

            PrintPreviewDialog1.Document = documento 'associo all'oggetto preview dialog il document
            PrintPreviewDialog1.ShowDialog() 'visualizzo il dialog preview

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, "....", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        'indico al document qual'è la stampante corrente dove eseguire la stampa

        documento.PrinterSettings.PrinterName = lista_stampanti.Text

        ' A preview leaves its own controller on the document; a print needs the standard one.
        documento.PrintController = New StandardPrintController()
        documento.Print()

    End Sub
    ''' <summary>
    ''' Runs for both the preview and the real print, so any change here shows in both.
    ''' </summary>
    Private Sub documento_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles documento.PrintPage
        Dim img As Bitmap = rescale.resc(e.MarginBounds.Width, e.MarginBounds.Height)
        ' PictureBox1 is hidden and here only holds the rescaled image for each page; the previous
        ' page's image is released.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = img
        'Create a variable to simplify code
        Dim pbImg As Image = PictureBox1.Image

        ' Prepare a bunch of variables
        Dim ratX As Double = (e.MarginBounds.Width) / (pbImg.Width)
        Dim ratY As Double = (e.MarginBounds.Height) / (pbImg.Height)
        Dim scale As Double
        Dim intW As Integer = pbImg.Width
        Dim intH As Integer = pbImg.Height
        Dim intX As Integer = 0
        Dim intY As Integer = 0

        ' work out the scale to fit the PrintableArea
        If e.MarginBounds.Width < pbImg.Width Or e.MarginBounds.Height < pbImg.Height Then
            ' Reached only when the image overflows the margins. The smaller ratio picks the
            ' tighter side, and images that already fit keep their own size.
            If ratX < ratY Then
                scale = ratX
                intH = CInt(pbImg.Height * scale)
                intW = e.MarginBounds.Width
            Else
                scale = ratY
                intH = e.MarginBounds.Height
                intW = CInt(pbImg.Width * scale)
            End If
        End If

        ' centralization
        intY = CInt((e.PageBounds.Height - intH) / 2)
        ' Centred on the whole page, not on the margin area. Margins 650x900, image 1300x900:
        ' scale 0.5 gives 650x450, and on an 850x1100 page that puts it at X 100, Y 325.
        intX = CInt((e.PageBounds.Width - intW) / 2)

        ' Do the actual printing
        e.Graphics.DrawImage(pbImg, intX, intY, intW, intH)

    End Sub


    Private Sub stampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        menu_form3() ' ripristino le impostazioni dei menù
        fil = stamp
        leggi_printer() 'leggi la lista degli oggetti stampanti

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'chiusura la finestra
        Me.Close()
    End Sub

    Private Sub leggi_printer()
        Dim nomeStampante As String
        'cancella la lista delle stampanti che sono presenti
        lista_stampanti.Items.Clear()
        'ciclo sugli elementi che gli enumeratori hanno enumerato
        For Each nomeStampante In Drawing.Printing.PrinterSettings.InstalledPrinters
            lista_stampanti.Items.Add(nomeStampante)
        Next
        'visualizzo il nome della stampante attuale nel combobox e resettando
        lista_stampanti.Text = documento.PrinterSettings.PrinterName
    End Sub
    Private Sub confpagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confpagina.Click
        ' Set before the dialog opens so the page setup applies to the printer chosen in the list.
        documento.PrinterSettings.PrinterName = lista_stampanti.Text
        PageSetupDialog1.Document = documento
        'imposto la stampante con la quale configurare la pagina d stampa. Si può anche fare con l'opzione setup()
        Dim result = PageSetupDialog1.ShowDialog()
        ' Margins are converted only on OK; 100 display units, one inch, become 254 tenths of a
        ' millimetre.
        If (result = Windows.Forms.DialogResult.OK) Then
            ' imposta le regole di stampa
            PageSetupDialog1.Document.DefaultPageSettings.Margins = System.Drawing.Printing.PrinterUnitConvert.Convert(PageSetupDialog1.Document.DefaultPageSettings.Margins, System.Drawing.Printing.PrinterUnit.Display, System.Drawing.Printing.PrinterUnit.TenthsOfAMillimeter) 'imposto la larghezza del margine
        End If
    End Sub
    'funzione per impostare le stampanti come DEFAULT
    Private Declare Function SetDefaultPrinter Lib "winspool.drv" Alias "SetDefaultPrinterA" _
    (ByVal pszPrinter As String) As Long
    ''' <summary>
    ''' Every change of selection sets the Windows default printer, not only the one this form
    ''' prints to.
    ''' </summary>
    Private Sub lista_stampanti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista_stampanti.SelectedIndexChanged
        'assegna la stampante come default
        SetDefaultPrinter(lista_stampanti.Text)
    End Sub


End Class
