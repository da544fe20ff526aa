Imports System.Reflection

''' <summary>
''' Answers the modal windows that the programs open (file dialogs, message boxes) the way a
''' person would: a file dialog gets a path and OK, a message box gets the given button, and
''' every message text is kept for the test to read.
''' </summary>
Public Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The pages that each print preview showed.</summary>
    Public ReadOnly Anteprime As New List(Of Integer)
    Private ReadOnly files As New Queue(Of String)
    Private ReadOnly timer As New Timer()
    Public Answer As DialogResult = DialogResult.OK
    ''' <summary>What a person does in the first of the programs' own forms that opens modally.</summary>
    Public InFinestra As Action(Of Form)
    ' A file dialog answered and not closed yet: it gets no second answer.
    Private inCorso As Boolean

    Public Sub New(ParamArray paths() As String)
        For Each p In paths
            files.Enqueue(p)
        Next
        timer.Interval = 150
        AddHandler timer.Tick, AddressOf tick
        timer.Start()
    End Sub

    Private Sub tick(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).OrderBy(Function(x) If(x.GetType().Name = "MessageBoxForm", 0, 1)).ToList()
            If Not f.Modal Then Continue For
            Dim name As String = f.GetType().Name
            If name = "MessageBoxForm" Then
                Dim testo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(testo IsNot Nothing, CStr(testo.GetValue(f)), f.Text))
                f.DialogResult = Answer
            ElseIf name = "DialogForm" Then
                If inCorso Then Continue For
                Dim owner = TryCast(f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), FileDialog)
                If owner Is Nothing Then Continue For
                If files.Count > 0 Then
                    ' "path|N" also picks the N-th file type of the dialog's filter.
                    Dim voce() As String = files.Dequeue().Split("|"c)
                    If voce.Length > 1 Then CType(campo_privato(owner, "fileTypeComboBox"), ComboBox).SelectedIndex = CInt(voce(1)) - 1
                    Dim campo = CType(campo_privato(owner, "fileNameComboBox"), ComboBox)
                    campo.Text = voce(0)
                    ' Posted, not called: the dialog may open a message box of its own (overwrite?).
                    Dim salva = CType(campo_privato(owner, "openSaveButton"), Button)
                    inCorso = True
                    f.BeginInvoke(New Action(Sub()
                                                 Try
                                                     salva.PerformClick()
                                                 Finally
                                                     inCorso = False
                                                 End Try
                                             End Sub))
                Else
                    f.DialogResult = DialogResult.Cancel
                End If
            ElseIf TypeOf f Is PrintPreviewDialog Then
                ' Painted (so the preview is made), then closed.
                f.Refresh()
                Dim pagine = GetType(PrintPreviewControl).GetField("page_infos", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(CType(f, PrintPreviewDialog).PrintPreviewControl)
                Anteprime.Add(If(pagine Is Nothing, 0, CType(pagine, Array).Length))
                f.Close()
            ElseIf Known.Contains(name) Then
                If InFinestra Is Nothing Then Continue For
                Dim azione = InFinestra
                InFinestra = Nothing
                f.BeginInvoke(New Action(Sub() azione(f)))
            Else
                ' Any other modal window (an InputBox): its OK button.
                Dim ok = f.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text.Replace("&", "") = "OK")
                If ok IsNot Nothing Then f.BeginInvoke(New Action(AddressOf ok.PerformClick))
            End If
        Next
    End Sub

    ''' <summary>The programs' own forms, which a test drives itself.</summary>
    Public Shared ReadOnly Known As New HashSet(Of String) From {"Form1", "Form2", "Form3", "Form4", "Form8", "stampa", "SplashScreen1", "Dialog1", "AboutBox1"}

    Private Shared Function campo_privato(o As Object, nome As String) As Object
        Return GetType(FileDialog).GetField(nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub
End Class
