' Extends the inherited browser form so that clicking BtnClose closes the window.
Imports gdbcExtension

Public Class FrmSimpleWebBrowser
    Inherits FrmWebbrowser

    Private Sub BtnClose_Click(sender As System.Object, e As System.EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub
End Class
