Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

''' <summary>
''' Justified alignment, which RichTextBox.SelectionAlignment does not offer: the rich edit control
''' is asked for it through EM_SETPARAFORMAT.
''' </summary>
Module RichTextBoxExtensions
    ''' <summary>
    ''' EM_SETPARAFORMAT is WM_USER (&amp;H400) plus 71; the rich edit control applies the
    ''' PARAFORMAT it receives to every paragraph the current selection touches.
    ''' </summary>
    Private Const EM_SETPARAFORMAT As Integer = &H400 + 71
    Private Const PFM_ALIGNMENT As Integer = &H8
    Private Const PFA_JUSTIFY As Short = 4

    ''' <summary>
    ''' Sequential layout keeps the fields in their declared order, so the control finds each one at
    ''' the offset of its own PARAFORMAT.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)>
    Private Structure PARAFORMAT
        Public cbSize As Integer
        Public dwMask As Integer
        Public wNumbering As Short
        Public wReserved As Short
        Public dxStartIndent As Integer
        Public dxRightIndent As Integer
        Public dxOffset As Integer
        Public wAlignment As Short
        Public cTabCount As Short
        ''' <summary>
        ''' SizeConst 32 lays the tab stops inline, so Marshal.SizeOf counts all 32; the array is
        ''' given exactly 32 elements before the call to match.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)>
        Public rgxTabs() As Integer
    End Structure

    <DllImport("user32.dll", EntryPoint:="SendMessageA")>
    Private Function SendMessage(ByVal hWnd As IntPtr, ByVal msg As Integer, ByVal wParam As Integer, ByRef lParam As PARAFORMAT) As Integer
    End Function

    ''' <summary>Justifies the selected paragraphs.</summary>
    <Extension()>
    Public Sub SetJustified(ByVal rtb As RichTextBox)
        Dim formato As New PARAFORMAT()
        formato.cbSize = Marshal.SizeOf(formato)
        ' With only PFM_ALIGNMENT in the mask, the control reads wAlignment alone and leaves
        ' indents, numbering and tabs as they were.
        formato.dwMask = PFM_ALIGNMENT
        formato.wAlignment = PFA_JUSTIFY
        formato.rgxTabs = New Integer(31) {}
        SendMessage(rtb.Handle, EM_SETPARAFORMAT, 0, formato)
    End Sub
End Module
