Option Compare Text

Imports System.Runtime.InteropServices

Module Module1
    Public dtemp As String
    Public estra As String
    Public n_immagine As String
    Public datamio As String
    Public datamioy As String
    Public vtra As Single
    Public vtra1 As Single

    Public nuovo As String
    Public ante As String
    Public stamp As String
    Public dire As String


    Public ruotaz As Integer
    Public nomef As String

    Public alt As Single
    Public lar As Single
    Public titolo As String
    Public paragrafo As String
    Public si_testo As Boolean ' da utilizzare per segnalare pagine senza testo in stampa documento
    Public margi As Single ' valore margini attive


    ' INI torsalor to trasporta variabili
    Public datax As String ' tiene la posizione dell'ini di torsalor dalla chiave  HKEY_CURRENT_USER\Software\TorsaLor
    Public lingua As String 'tiene il nome della lingua di torsalor dal file sxconf.cff nella cartella di torsalor su HDD
    Public c_lingua As Integer 'tiene il codice lingua di torsalor dal file sxconf.cff nella cartella di torsalor su HDD"3" italiano; "0" ENG; "1" FRN; "2" SPA; "4" GER
    Public dir_torsalor As String

    'Menu Traduzione
    Public lig() As String

    Public Declare Function LockWindowUpdate Lib "user32" (ByVal hwnd As Long) As Long

    


    Public Sub recupera_lingua()
        Try

            Dim h As Integer
            Dim accu As String
            ' With Option Compare Text this InStr ignores case; the folder is whatever text comes
            ' before "Software TorsaLor" in datax.
            h = InStr(datax, "Software TorsaLor")
            ' If the marker is absent, dir_torsalor keeps its previous value and the file check
            ' below uses that.
            If h <> 0 Then
                dir_torsalor = Left(datax, h - 1)
                dir_torsalor = dir_torsalor & "torsalor24\"

            End If
            ' Dir returns an empty string for a missing file, so without sxconf.cff the language
            ' stays unchanged and no translation is loaded.
            accu = Dir(dir_torsalor & "sxconf.cff")
            If accu <> "" Then
                ' Releases file number 1 in case an earlier read left it open; FileOpen fails on a
                ' number already in use.
                FileClose(1)
                FileOpen(1, dir_torsalor & "sxconf.cff", OpenMode.Input)
                ' The first five lines are skipped; line six holds the language name, line seven
                ' its numeric code.
                accu = LineInput(1)
                accu = LineInput(1)
                accu = LineInput(1)
                accu = LineInput(1)
                accu = LineInput(1)
                lingua = LineInput(1)

                accu = LineInput(1)
                ' Val yields 0 for a non-numeric line.
                c_lingua = Val(accu)
                FileClose(1)
                car()


            End If
        Catch ex As Exception
            FileClose(1)
        End Try
       
    End Sub

  
    Public Sub car()
        Try
            Dim ris As String
            Dim s As String
            Dim i As Integer
            ' The language name from sxconf.cff picks the file, as in supporto\<lingua>_PDF.trl.
            ris = dir_torsalor & "supporto\" & lingua & "_PDF.trl"
            If Dir(ris) <> "" Then
                ' Clears the previous language so no old entries survive when the new file is
                ' shorter.
                lig = Nothing
                FileOpen(1, ris, OpenMode.Input)
                While Not EOF(1)
                    s = LineInput(1)
                    ' Each file line becomes one entry, counted from zero, so lig(0) is the first
                    ' line; an empty file leaves lig as Nothing.
                    ReDim Preserve lig(i)
                    lig(i) = s
                    i = i + 1
                End While
                FileClose(1)
                ' Only Form1 is relabelled here; the other forms need their own menu_form call.
                Call menu_form1()
               
            Else
                MessageBox.Show("Error File .TRL .....!", "PDF TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Catch ex As Exception
            FileClose(1)
            MessageBox.Show("Error: " & ex.Message)
        End Try


    End Sub

   
    Public Sub menu_form4()
        ' An index past the end of lig throws, and the labels after it keep their current text;
        ' this form needs at least 31 lines.
        Try
            Form4.StampaToolStripMenuItem.Text = lig(21)
            Form4.StampaPDFToolStripMenuItem.Text = lig(21) & " PDF"
            Form4.Button8.Text = lig(21) & " PDF"
            Form4.Button5.Text = lig(3)
            Form4.Button3.Text = lig(5) & " PDF"
            Form4.Button6.Text = lig(22) & " PDF"
            Form4.Button4.Text = lig(23)
            Form4.Button7.Text = lig(24)
            Form4.Button1.Text = lig(25) & " PDF"
            Form4.Button2.Text = lig(26) & " PDF"
            Form4.ToolStripStatusLabel1.Text = lig(30)
        Catch ex As Exception

        End Try
    End Sub
    Public Sub menu_form1()
        ' Needs at least 33 lines, up to lig(32); a shorter file stops relabelling at the first
        ' missing index.
        Try
            Form1.ApriToolStripMenuItem.Text = lig(0)
            Form1.SalvaToolStripMenuItem.Text = lig(1)
            Form1.PDFToolStripMenuItem.Text = lig(2)
            Form1.Label2.Text = lig(13) & " PDF"
            Form1.ToolStripButton1.Text = lig(6)
            Form1.Copia_c.Text = lig(7)
            Form1.incolla_c.Text = lig(8)
            Form1.larg.Text = lig(9)
            Form1.Alte.Text = lig(10)
            Form1.scalaf.Text = lig(11)
            Form1.Label3.Text = lig(14)
            Form1.Label4.Text = lig(15)
            Form1.CheckBox2.Text = lig(12)
            Form1.ToolStripButton2.Text = lig(31)
            Form1.MarginiOFFToolStripMenuItem.Text = lig(32) & " PDF ON)"
            Form1.MarginiONToolStripMenuItem.Text = lig(32) & " PDF OFF)"
            Form1.ToolStripButton3.Text = lig(32) & " PDF"
            Form1.MON.Text = "[" & lig(32) & "] ON"
            Form1.MOFF.Text = "[" & lig(32) & "] OFF"
            Form1.l_scala.Text = lig(32)
        Catch ex As Exception

        End Try
       

    End Sub
    Public Sub menu_form3()
        Try
            stampa.Text = lig(4)
            stampa.btnAnteprima.Text = lig(20)
            stampa.btnStampa.Text = lig(4)
            stampa.Button1.Text = lig(5)
        Catch ex As Exception

        End Try

    End Sub
    Public Sub menu_form2()

        Try
            Form2.Text = lig(3)

        Catch ex As Exception

        End Try

    End Sub
End Module
