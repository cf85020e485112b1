' Caller's part: a ListView with the four columns the dialog edits; double-click a row to open it.
Module Main
    ''' <summary>
    ''' A double-click on any row of the list opens the dialog on that list, so the columns must
    ''' stay in the order the dialog writes to: display name, aggregation and total label go into
    ''' sub-items 1 to 3.
    ''' </summary>
    Sub Main()
        Dim frm As New Form With {.Text = "ListViewUpDown example", .ClientSize = New System.Drawing.Size(460, 160)}
        Dim lv As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True}
        For Each col As String In {"Column", "Display name", "Aggregation", "Total label"}
            lv.Columns.Add(col, 110)
        Next
        lv.Items.Add(New ListViewItem({"Price", "Price", "Sum", "Total"}))
        lv.Items.Add(New ListViewItem({"Qty", "Quantity", "Sum", "Total"}))
        lv.Items.Add(New ListViewItem({"OrderNo", "Order", "Count", "Orders"}))
        AddHandler lv.DoubleClick, Sub()
                                       ' A new dialog is built on each double-click and handed the
                                       ' ListView itself, so its edits land in place;
                                       ' ShowDialog(frm) blocks until it closes.
                                       Dim dlg As New ListViewUpDown.dialog()
                                       dlg.LV = lv
                                       dlg.ShowDialog(frm)
                                   End Sub
        frm.Controls.Add(lv)
        Application.Run(frm)
    End Sub
End Module
