Imports Xunit

Public Class FrmSimpleWebBrowserTests
    ' Built as the example builds it: the form, handed a page through the base form's browser.
    Private Shared Function OpenOnPage() As SimpleWB.FrmSimpleWebBrowser
        Dim frm As New SimpleWB.FrmSimpleWebBrowser()
        ' about:blank loads an empty page, so the tests need neither a file nor the network.
        frm.WebBrowser1.Navigate("about:blank")
        Return frm
    End Function

    Private Shared Function CloseButton(frm As Form) As Button
        Return CType(frm.Controls.Find("BtnClose", True)(0), Button)
    End Function

    <Fact>
    Public Sub OpensWithTheCloseButtonInTheHeader()
        Dim frm = OpenOnPage()
        frm.Show()
        ' Controls("Header") looks only among the form's direct children, so the button must sit
        ' in that panel itself.
        Assert.Same(frm.Controls("Header"), CloseButton(frm).Parent)
        Assert.Equal("Close", CloseButton(frm).Text)
        Assert.True(frm.Controls("footer").Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub CloseEndsAModelessForm()
        Dim frm = OpenOnPage()
        frm.Show()
        CloseButton(frm).PerformClick()
        ' Closing a form opened with Show disposes it.
        Assert.True(frm.IsDisposed)
    End Sub

    <Fact>
    Public Sub CloseGivesCancelToAModalForm()
        Dim frm = OpenOnPage()
        AddHandler frm.Shown, Sub() CloseButton(frm).PerformClick()
        ' A modal form ended through Close returns Cancel from ShowDialog.
        Assert.Equal(DialogResult.Cancel, frm.ShowDialog())
    End Sub
End Class
