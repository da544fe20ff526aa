Imports System.Drawing.Printing

Public Class stampa
    Private Declare Function SetDefaultPrinter Lib "winspool.drv" Alias _
    "SetDefaultPrinterA" (ByVal pszPrinter As String) As Long
    Private WithEvents documento As New Printing.PrintDocument
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog
    Dim fil As String

    Sub New()
        InitializeComponent()
        Me.Size = New Size(300, 380)
        Me.Text = "Stampa Immagini"

    End Sub

    Private Sub btnAnteprima_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnteprima.Click
        Try

            PrintPreviewDialog1.Document = documento
            PrintPreviewDialog1.ShowDialog()

        Catch ex As Exception

            MessageBox.Show("Error: " + ex.Message, lig(42), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click
        ' The printer chosen in the list is applied just before printing, so changing the
        ' selection later does not affect a job already sent.
        documento.PrinterSettings.PrinterName = lista_stampanti.Text
        ' A preview leaves its own controller on the document; a print needs the standard one.
        documento.PrintController = New StandardPrintController()
        documento.Print()

    End Sub

    Private Sub documento_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles documento.PrintPage
        'Metodo chiamato per ogni pagina specificata per la stampa
        'Qui si inserisce il metodo per disegnare la pagina
        'Si passano nella pagina tutte le informazioni come il margine definito, la dimensione della pagina ecc
        'Questa procedura potrà essere modificata a piacimento
        Dim im1 As System.Drawing.Image = Image.FromFile(fil)

        'Qui è necessario convertire la dimensione dei margini in pixel utilizzabili con l'immagine originale
        Dim ratioX As Double = e.MarginBounds.Width / im1.Width
        Dim ratioY As Double = e.MarginBounds.Height / im1.Height
        Dim nwidth As Integer = im1.Width
        Dim nheight As Integer = im1.Height

        Dim posX As Integer = 0
        Dim posY As Integer = 0

        ' Images that already fit inside the margins are drawn at their own size; only larger ones
        ' are scaled down.
        If e.MarginBounds.Width < im1.Width Or _
            e.MarginBounds.Height < im1.Height Then

            ' The smaller ratio is the one that makes both sides fit. For example, margins 650x900
            ' and an image 1300x1200 give ratioX 0.5 and ratioY 0.75, so the image is drawn at
            ' 650x600.
            If ratioX < ratioY Then
                ' Se la larghezza è il limite, utilizziamo ratioX
                nheight = CInt(ratioX * im1.Height)
                nwidth = e.MarginBounds.Width
            Else
                ' Se l'altezza è il limite, utilizziamo ratioY
                nheight = e.MarginBounds.Height
                nwidth = CInt(ratioY * im1.Width)
            End If
        End If

        ' Ora stampiamo
        posY = CInt((e.PageBounds.Height - nheight) / 2.0)
        ' Centring uses the whole page rather than the margin box, so the image sits in the middle
        ' of the paper even when the margins are uneven.
        posX = CInt((e.PageBounds.Width - nwidth) / 2.0)
        e.Graphics.DrawImage(im1, posX, posY, nwidth, nheight)
        im1.Dispose()
    End Sub

    Private Sub stampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        carica_form9()
        ' The path is read here once, but the file is opened again on every printed page, so it
        ' must still exist when printing starts.
        fil = immagine_stampa
        leggi_printer()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

    Private Sub confpagina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles confpagina.Click
        documento.PrinterSettings.PrinterName = lista_stampanti.Text
        PageSetupDialog1.Document = documento
        If PageSetupDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The margins returned by the dialog are converted from Display units to tenths of a
            ' millimetre before being stored back on the document.
            PageSetupDialog1.Document.DefaultPageSettings.Margins = Printing.PrinterUnitConvert.Convert(PageSetupDialog1.Document.DefaultPageSettings.Margins, Printing.PrinterUnit.Display, Printing.PrinterUnit.TenthsOfAMillimeter)
        End If
    End Sub
    Private Sub leggi_printer()
        'Aggiunge i nomi delle stampanti in lista_stampanti
        lista_stampanti.Items.Clear()
        For Each stampante As String In Printing.PrinterSettings.InstalledPrinters
            lista_stampanti.Items.Add(stampante)
        Next


        'Setta la stampante predefinita
        lista_stampanti.Text = documento.PrinterSettings.PrinterName

    End Sub
    Private Sub carica_form9()
        Try
            btnAnteprima.Text = lig(6) + " " + lig(26)
            btnStampa.Text = lig(95) + " " + lig(26)
            Me.Text = lig(95) '"Stampa"
            Button1.Text = lig(9)
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub lista_stampanti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista_stampanti.SelectedIndexChanged
        With lista_stampanti
            ' Every selection change also makes that printer the Windows default.
            SetDefaultPrinter(.Text)
        End With

    End Sub

End Class
