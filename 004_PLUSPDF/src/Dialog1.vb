Imports System.IO

''' <summary>
''' Language picker: the languages whose &lt;lingua&gt;_plus.trl stand in datamiox.
''' </summary>
Public Class Dialog1

    Private Sub Dialog1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = lig(12)
        ListBox1.Items.Clear()
        ' Each language name is the file name with the "_plus.trl" suffix cut off, so
        ' "italiano_plus.trl" lists as "italiano".
        For Each trl As String In Directory.GetFiles(datamiox, "*_plus.trl")
            Dim nome As String = Path.GetFileName(trl)
            ListBox1.Items.Add(nome.Substring(0, nome.Length - "_plus.trl".Length))
        Next
        ' If the current language has no matching file, nothing is selected.
        ListBox1.SelectedItem = lingua
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' With no item selected, OK still closes the dialog with OK but keeps the old language and
        ' writes nothing.
        If ListBox1.SelectedIndex >= 0 Then
            lingua = ListBox1.SelectedItem
            scriveini()
            car()
            carica_splash()
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
