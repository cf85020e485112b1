Imports Xunit

Public Class DialogTests
    ' A shown ListView whose first row of four columns (column name, display name, aggregation,
    ' total label) is selected, as in the example.
    Private Shared Function NewList() As ListView
        Dim lv As New ListView With {.View = View.Details}
        Dim host As New Form()
        host.Controls.Add(lv)
        host.Show()
        For Each col As String In {"Column", "Display name", "Aggregation", "Total label"}
            lv.Columns.Add(col)
        Next
        lv.Items.Add(New ListViewItem({"Qty", "Quantity", "Sum", "Total"}))
        lv.Items.Add(New ListViewItem({"Price", "Price", "Sum", "Total"}))
        lv.Items(0).Selected = True
        Return lv
    End Function

    Private Shared Function Ctl(dlg As Form, name As String) As Control
        Return dlg.Controls.Find(name, True)(0)
    End Function

    ' Opens the dialog modally with LV set, as the example does, and runs the user's steps in it.
    Private Shared Sub ShowModal(lv As ListView, steps As Action(Of ListViewUpDown.dialog))
        Dim dlg As New ListViewUpDown.dialog()
        dlg.LV = lv
        AddHandler dlg.Shown, Sub() steps(dlg)
        dlg.ShowDialog(lv.FindForm())
    End Sub

    Private Shared Function Texts(item As ListViewItem) As String()
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    <Fact>
    Public Sub ConfirmWritesTheThreeValuesIntoTheSelectedRow()
        Dim lv = NewList()
        ShowModal(lv, Sub(dlg)
                          Ctl(dlg, "TxtShowName").Text = "Amount"
                          CType(Ctl(dlg, "CmbExp"), ComboBox).SelectedItem = "Count"
                          Ctl(dlg, "TxtTotleName").Text = "Items"
                          CType(Ctl(dlg, "BtnConfirm"), Button).PerformClick()
                      End Sub)
        Assert.Equal({"Qty", "Amount", "Count", "Items"}, Texts(lv.Items(0)))
        Assert.Equal({"Price", "Price", "Sum", "Total"}, Texts(lv.Items(1)))
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheSelectedRow()
        Dim lv = NewList()
        ShowModal(lv, Sub(dlg) CType(Ctl(dlg, "BtnDel"), Button).PerformClick())
        Assert.Equal("Price", lv.Items.Cast(Of ListViewItem)().Single().Text)
    End Sub

    <Fact>
    Public Sub CancelLeavesTheListUnchanged()
        Dim lv = NewList()
        ShowModal(lv, Sub(dlg)
                          Ctl(dlg, "TxtShowName").Text = "Amount"
                          CType(Ctl(dlg, "BtnCancel"), Button).PerformClick()
                      End Sub)
        Assert.Equal({"Qty", "Quantity", "Sum", "Total"}, Texts(lv.Items(0)))
        Assert.Equal(2, lv.Items.Count)
    End Sub

    <Fact>
    Public Sub ConfirmAndDeleteWithNoSelectedRowKeepTheDialogOpen()
        Dim lv = NewList()
        lv.Items(0).Selected = False
        Dim stillOpen As Boolean
        ShowModal(lv, Sub(dlg)
                          Ctl(dlg, "TxtShowName").Text = "Amount"
                          CType(Ctl(dlg, "BtnConfirm"), Button).PerformClick()
                          CType(Ctl(dlg, "BtnDel"), Button).PerformClick()
                          stillOpen = dlg.Visible
                          dlg.Close()
                      End Sub)
        Assert.True(stillOpen)
        Assert.Equal({"Qty", "Quantity", "Sum", "Total"}, Texts(lv.Items(0)))
        Assert.Equal(2, lv.Items.Count)
    End Sub
End Class
