<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'Buttons, one a tool, in a column
        '
        Me.Button2.Location = New System.Drawing.Point(20, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(260, 36)
        Me.Button3.Location = New System.Drawing.Point(20, 62)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(260, 36)
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(20, 104)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(260, 36)
        Me.Button6.Enabled = False
        Me.Button6.Location = New System.Drawing.Point(20, 146)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(260, 36)
        Me.Button7.Location = New System.Drawing.Point(20, 188)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(260, 36)
        Me.Button8.Enabled = False
        Me.Button8.Location = New System.Drawing.Point(20, 230)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(260, 36)
        Me.Button10.Location = New System.Drawing.Point(20, 272)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(260, 36)
        Me.Button9.Location = New System.Drawing.Point(20, 326)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(125, 32)
        Me.Button1.Location = New System.Drawing.Point(155, 326)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 32)
        Me.OpenFileDialog1.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.gif"
        '
        'SplashScreen1
        '
        Me.ClientSize = New System.Drawing.Size(300, 375)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "SplashScreen1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PLUS PDF"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
