''' <summary>
''' The project's rich text box, used by the editor (Form1) and the page preview (Form3); the members
''' they call are RichTextBox's own.
''' </summary>
Public Class AdvancedRichTextBoxn
    Inherits RichTextBox
End Class
