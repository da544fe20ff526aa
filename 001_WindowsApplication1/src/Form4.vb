Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

''' <summary>
''' Unire PDF: a list of PDFs, merged in list order into one new PDF, which can then be opened
''' or printed.
''' </summary>
Public Class Form4
    ''' <summary>
    ''' unito holds the path of the last merge that succeeded. While it is "" the open and print
    ''' buttons do nothing, and a failed merge sets it back to "".
    ''' </summary>
    Private unito As String = ""

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        menu_form4()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' AddRange appends every chosen path at the end of the list and does not check for
            ' duplicates, so a file picked twice is merged twice.
            ListBox1.Items.AddRange(OpenFileDialog1.FileNames)
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' SelectedIndex is -1 when nothing is selected, and the click then does nothing.
        If ListBox1.SelectedIndex >= 0 Then ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        sposta(-1)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        sposta(1)
    End Sub

    ''' <summary>
    ''' verso is -1 to move the item up or 1 to move it down. With 3 items and index 2 selected,
    ''' verso 1 gives 3 &gt;= Count and nothing moves. verso -1 reinserts the item at 1 and
    ''' reselects it, so repeated clicks keep moving the same file.
    ''' </summary>
    Private Sub sposta(ByVal verso As Integer)
        Dim i As Integer = ListBox1.SelectedIndex
        If i < 0 Or i + verso < 0 Or i + verso >= ListBox1.Items.Count Then Exit Sub
        Dim voce As Object = ListBox1.Items(i)
        ListBox1.Items.RemoveAt(i)
        ListBox1.Items.Insert(i + verso, voce)
        ListBox1.SelectedIndex = i + verso
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' An empty list stops here, before the save dialog, so unisci is never asked to write a
        ' merge with no pages.
        If ListBox1.Items.Count = 0 Then
            ToolStripStatusLabel1.Text = lig(28)
            Exit Sub
        End If
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then unisci(SaveFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Copies every page of the listed PDFs, in list order, into destinazione.
    ''' </summary>
    Public Sub unisci(ByVal destinazione As String)
        Try
            Dim doc As New Document()
            ' FileMode.Create overwrites an existing destinazione.
            Using fs As New FileStream(destinazione, FileMode.Create)
                Dim copia As New PdfCopy(doc, fs)
                doc.Open()
                For Each file As String In ListBox1.Items
                    Dim reader As New PdfReader(file)
                    ' PdfReader numbers pages from 1, so the loop runs from 1 to NumberOfPages.
                    For i As Integer = 1 To reader.NumberOfPages
                        copia.AddPage(copia.GetImportedPage(reader, i))
                    Next
                    reader.Close()
                Next
                doc.Close()
            End Using
            ' This runs only after the Using block has closed the stream, so the open and print
            ' buttons get a finished file.
            unito = destinazione
            ToolStripStatusLabel1.Text = lig(27) & " " & destinazione
        Catch ex As Exception
            unito = ""
            ToolStripStatusLabel1.Text = lig(29) & " " & ex.Message
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If unito = "" Then Exit Sub
        Try
            ' The path is started through the shell, so it opens in the program associated with
            ' PDF files. Errors are ignored without any message.
            Process.Start(unito)
        Catch ex As System.Exception
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click, StampaPDFToolStripMenuItem.Click
        If unito = "" Then Exit Sub
        Try
            Dim info As New ProcessStartInfo(unito)
            ' The "print" verb asks the shell's associated program to print the file, and it only
            ' works with UseShellExecute set to True.
            info.Verb = "print"
            info.UseShellExecute = True
            Process.Start(info)
        Catch ex As System.Exception
            ToolStripStatusLabel1.Text = lig(29) & " " & ex.Message
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
