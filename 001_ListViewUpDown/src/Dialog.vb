' Edits or deletes the row selected in the ListView held by LV; the caller must set LV after
' construction, and Confirm and Delete close the dialog only when a row is selected.
Imports System.ComponentModel

Partial Public Class dialog
    Public LV As ListView

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Runs after InitializeComponent because it fills CmbExp, which must exist first.
        MyInit()
        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub BtnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConfirm.Click
        Dim LVI As ListViewItem
        If LV IsNot Nothing AndAlso LV.SelectedItems.Count > 0 Then
            LVI = LV.SelectedItems(0)
            ' The row must already have sub-items 1 to 3, or indexing them throws.
            LVI.SubItems(1).Text = TxtShowName.Text
            LVI.SubItems(2).Text = CmbExp.Text
            LVI.SubItems(3).Text = TxtTotleName.Text
            Me.Close()
        End If
    End Sub
    '自己添加的
    Public Sub MyInit()
        LV = Nothing
        CmbExp.Items.Add("Sum")
        CmbExp.Items.Add("Count")
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim LVI As ListViewItem
        If LV IsNot Nothing AndAlso LV.SelectedItems.Count > 0 Then
            LVI = LV.SelectedItems(0)
            ' The removed row is still the one the dialog edits.
            LV.Items.Remove(LVI)
            Me.Close()
        End If
    End Sub
End Class
