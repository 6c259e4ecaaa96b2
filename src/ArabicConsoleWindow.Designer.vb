<System.Diagnostics.DebuggerStepThrough()> _
Partial Friend Class ArabicConsoleWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtScreen As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtScreen = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'txtScreen
        '
        Me.txtScreen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtScreen.BackColor = System.Drawing.Color.Black
        Me.txtScreen.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtScreen.ForeColor = System.Drawing.Color.White
        Me.txtScreen.Location = New System.Drawing.Point(8, 8)
        Me.txtScreen.Multiline = True
        Me.txtScreen.Name = "txtScreen"
        Me.txtScreen.ReadOnly = True
        Me.txtScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtScreen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtScreen.Size = New System.Drawing.Size(544, 304)
        Me.txtScreen.TabIndex = 0
        Me.txtScreen.Text = ""
        '
        'ArabicConsoleWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(560, 321)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txtScreen})
        Me.Name = "ArabicConsoleWindow"
        Me.Text = "ArabicConsole"
        Me.ResumeLayout(False)

    End Sub

End Class
