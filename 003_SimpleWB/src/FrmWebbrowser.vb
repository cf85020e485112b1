Namespace Global.gdbcExtension
    ''' <summary>
    ''' Base browser form: the Header panel on top, the footer panel at the bottom and the browser
    ''' between them. Subclasses put their own controls into the panels.
    ''' </summary>
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Public Class FrmWebbrowser
        Inherits System.Windows.Forms.Form

        'NOTE: The following procedure is required by the Windows Form Designer
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.Header = New System.Windows.Forms.Panel()
            Me.footer = New System.Windows.Forms.Panel()
            Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
            Me.SuspendLayout()
            '
            'Header
            '
            Me.Header.Dock = System.Windows.Forms.DockStyle.Top
            Me.Header.Name = "Header"
            Me.Header.Size = New System.Drawing.Size(600, 40)
            '
            'footer
            '
            Me.footer.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.footer.Name = "footer"
            Me.footer.Size = New System.Drawing.Size(600, 24)
            '
            'WebBrowser1
            '
            Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.WebBrowser1.Name = "WebBrowser1"
            '
            'FrmWebbrowser
            '
            Me.ClientSize = New System.Drawing.Size(600, 400)
            Me.Controls.Add(Me.WebBrowser1)
            Me.Controls.Add(Me.footer)
            Me.Controls.Add(Me.Header)
            Me.Name = "FrmWebbrowser"
            Me.ResumeLayout(False)
        End Sub
        Friend WithEvents Header As System.Windows.Forms.Panel
        Friend WithEvents footer As System.Windows.Forms.Panel
        Public WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    End Class
End Namespace
