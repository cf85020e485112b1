' Caller's part: opens FrmSimpleWebBrowser on the page (URL or absolute file path) in the first argument.
Module Main
    Sub Main(args As String())
        Dim frm As New SimpleWB.FrmSimpleWebBrowser()
        If args.Length > 0 Then frm.WebBrowser1.Navigate(args(0))
        Application.Run(frm)
    End Sub
End Module
