Imports Xunit

Public Class DialogTests
    ' A shown ListView whose first row of four columns (column name, display name, aggregation,
    ' total label) is selected, as in the example.
    Private Shared Function NewList() As ListView
        ' The host form is shown so the list lives on a real window, and lv.FindForm() in LeftOpen
        ' returns it as the dialog's owner.
        Dim lv As New ListView With {.View = View.Details}
        Dim host As New Form()
        host.Controls.Add(lv)
        host.Show()
        For Each col As String In {"Column", "Display name", "Aggregation", "Total label"}
            lv.Columns.Add(col)
        Next
        lv.Items.Add(New ListViewItem({"Qty", "Quantity", "Sum", "Total"}))
        lv.Items.Add(New ListViewItem({"Price", "Price", "Sum", "Total"}))
        ' Only row 0 is selected; row 1 is a control row that every test expects to stay
        ' untouched.
        lv.Items(0).Selected = True
        Return lv
    End Function

    Private Shared Function Ctl(dlg As Form, name As String) As Control
        ' Searching all children finds controls nested in panels; a name that is not present makes
        ' the indexing throw.
        Return dlg.Controls.Find(name, True)(0)
    End Function

    ' Opens the dialog modally with LV set, as the example does, runs the user's steps in it, and
    ' tells whether they left it open; it is closed in any case.
    Private Shared Function LeftOpen(lv As ListView, steps As Action(Of ListViewUpDown.dialog)) As Boolean
        Dim dlg As New ListViewUpDown.dialog()
        ' closing is set by FormClosing during the user's steps and read before the helper's own
        ' Close, so open reflects only what those steps did.
        Dim closing, open As Boolean
        dlg.LV = lv
        AddHandler dlg.FormClosing, Sub() closing = True
        ' The steps run in Shown, once the modal loop is live; the final Close then ends
        ' ShowDialog so the test can go on.
        AddHandler dlg.Shown, Sub()
                                  steps(dlg)
                                  ' If Confirm closes the dialog, FormClosing has already set
                                  ' closing, so this gives False.
                                  open = Not closing
                                  dlg.Close()
                              End Sub
        dlg.ShowDialog(lv.FindForm())
        Return open
    End Function

    Private Shared Function Texts(item As ListViewItem) As String()
        ' SubItems starts with the item's own text, so a four-column row yields four strings, for
        ' example {"Qty", "Quantity", "Sum", "Total"}.
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Public Sub ConfirmWritesTheThreeValuesIntoTheSelectedRow()
        Dim lv = NewList()
        Assert.False(LeftOpen(lv, Sub(dlg)
                          Ctl(dlg, "TxtShowName").Text = "Amount"
                          CType(Ctl(dlg, "CmbExp"), ComboBox).SelectedItem = "Count"
                          Ctl(dlg, "TxtTotleName").Text = "Items"
                          CType(Ctl(dlg, "BtnConfirm"), Button).PerformClick()
                      End Sub))
        ' The column name stays "Qty"; only the three edited fields change.
        Assert.Equal({"Qty", "Amount", "Count", "Items"}, Texts(lv.Items(0)))
        Assert.Equal({"Price", "Price", "Sum", "Total"}, Texts(lv.Items(1)))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRow()
        Dim lv = NewList()
        Assert.False(LeftOpen(lv, Sub(dlg) CType(Ctl(dlg, "BtnDel"), Button).PerformClick()))
        ' Deleting row 0 leaves only the "Price" row, and Single fails if anything else remains.
        Assert.Equal("Price", lv.Items.Cast(Of ListViewItem)().Single().Text)
    End Sub

    <Fact>
    Public Sub CancelLeavesTheListUnchanged()
        Dim lv = NewList()
        Assert.False(LeftOpen(lv, Sub(dlg)
                          Ctl(dlg, "TxtShowName").Text = "Amount"
                          CType(Ctl(dlg, "BtnCancel"), Button).PerformClick()
                      End Sub))
        Assert.Equal({"Qty", "Quantity", "Sum", "Total"}, Texts(lv.Items(0)))
        Assert.Equal(2, lv.Items.Count)
    End Sub

    <Fact>
    Public Sub ConfirmAndDeleteWithNoSelectedRowKeepTheDialogOpen()
        Dim lv = NewList()
        ' With no row selected, Confirm and Delete have no target.
        lv.Items(0).Selected = False
        Assert.True(LeftOpen(lv, Sub(dlg)
                          Ctl(dlg, "TxtShowName").Text = "Amount"
                          CType(Ctl(dlg, "BtnConfirm"), Button).PerformClick()
                          ' Neither click closes the dialog or changes the list, which the asserts
                          ' below check.
                          CType(Ctl(dlg, "BtnDel"), Button).PerformClick()
                      End Sub))
        Assert.Equal({"Qty", "Quantity", "Sum", "Total"}, Texts(lv.Items(0)))
        Assert.Equal(2, lv.Items.Count)
    End Sub
End Class
