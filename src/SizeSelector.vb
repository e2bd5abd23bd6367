''' <summary>
''' Shows the stored size sets as name, height and width rows in a sortable ListView, and lets the
''' user add, edit or delete them. LoadSizeSet is the refresh point: it reloads the collection from
''' CommonMethods, rebuilds and sorts the rows, resets the edit button and context menu, and
''' reselects a row by name. The add and edit dialogs and the delete command each finish by calling
''' LoadSizeSet. Selection changes update the menus and are passed on through ItemSelectionChanged.
''' </summary>
Public Class SizeSelector
    Public ReadOnly Property SelectedSizeSet As SizeSet
        Get
            If ListView1.SelectedItems.Count = 1 Then
                ' Sub-items are name, height and width in that order, as LoadSizeSet writes them,
                ' and each read builds a new SizeSet from the row's text.
                Return New SizeSet(ListView1.SelectedItems(0).SubItems(0).Text, ListView1.SelectedItems(0).SubItems(1).Text, ListView1.SelectedItems(0).SubItems(2).Text)
            Else
                ' Nothing when no row or several rows are selected.
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property SelectedIndex As Integer
        Get
            If ListView1.SelectedItems.Count = 1 Then
                Return ListView1.SelectedItems(0).Index
            Else
                Return -1
            End If
        End Get
    End Property

    Dim settings As New Settings
    Private listViewItemSorter As ListViewItemComparer
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        listViewItemSorter = New ListViewItemComparer()
        ' Height and width compare as integers, so "100" sorts after "20" rather than before it.
        listViewItemSorter.ColumnModes = New ListViewItemComparer.ComparerMode() {
            ListViewItemComparer.ComparerMode.String,
            ListViewItemComparer.ComparerMode.Integer,
            ListViewItemComparer.ComparerMode.Integer}
        ListView1.ListViewItemSorter = listViewItemSorter
    End Sub

    Private Sub ListView1_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' A header click only changes the key column; the sort order is left as it was.
        listViewItemSorter.Column = e.Column
        ListView1.Sort()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim formSizeAdd = New SizeAddForm
        formSizeAdd.ShowDialog()
        ' The list reloads whatever the dialog result, and the name left in the dialog is used to
        ' reselect that row.
        LoadSizeSet(formSizeAdd.txtName.Text)
        formSizeAdd.Dispose()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Dim formSizeEdit = New SizeEditForm
        ' SelectedSizeSet is Nothing unless exactly one row is selected, and SetContextMenu
        ' enables btnEdit only in that case.
        formSizeEdit.txtName.Text = SelectedSizeSet.Name
        formSizeEdit.nudHeight.Value = SelectedSizeSet.Height
        formSizeEdit.nudWidth.Value = SelectedSizeSet.Width
        formSizeEdit.ShowDialog()
        LoadSizeSet(formSizeEdit.txtName.Text)
        formSizeEdit.Dispose()
    End Sub

    Public Sub LoadSizeSet(Optional ByVal Name As String = "")
        Dim sizerates As SizeSetCollection = CommonMethods.LoadPhotoSize
        ListView1.Items.Clear()
        For Each sizerate As SizeSet In sizerates.Items.ToArray
            ListView1.Items.Add(New ListViewItem(New String() {sizerate.Name, sizerate.Height, sizerate.Width}))
        Next
        ' Three sorts run in turn, on width, height, then name; the last one keys on name and
        ' leaves Column at 0.
        listViewItemSorter.Column = 2
        listViewItemSorter.Order = SortOrder.Ascending
        ListView1.Sort()
        listViewItemSorter.Column = 1
        listViewItemSorter.Order = SortOrder.Ascending
        ListView1.Sort()
        listViewItemSorter.Column = 0
        listViewItemSorter.Order = SortOrder.Ascending
        ListView1.Sort()
        SetContextMenu()
        ' FindItemWithText does a prefix search, so the first row whose name starts with Name is
        ' selected.
        If Not IsNothing(ListView1.FindItemWithText(Name)) Then
            SelectSize(ListView1.FindItemWithText(Name).Index)
        End If
    End Sub

    Private Sub SelectSize(ByVal idx As Integer)
        If ListView1.Items.Count = 0 Then Return
        ' Clamps to the last row: deleting row 4 of 5 leaves 4 rows, so idx becomes 3.
        If ListView1.Items.Count <= idx Then idx = ListView1.Items.Count - 1
        ListView1.Items(idx).Selected = True
        ListView1.Items(idx).Focused = True
        ListView1.EnsureVisible(idx)
    End Sub

    Private Sub 削除DToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 削除DToolStripMenuItem.Click
        If Not IsNothing(SelectedSizeSet) Then
            If MessageBox.Show("「" & SelectedSizeSet.Name & "」を削除してもよろしいですか？",
                               "確認",
                               MessageBoxButtons.OKCancel,
                               MessageBoxIcon.Exclamation) = DialogResult.OK Then
                ' The position is captured before the reload, so the row that moves into the
                ' deleted row's place gets selected.
                Dim i = SelectedIndex
                Dim p As SizeSetCollection = CommonMethods.LoadPhotoSize
                p.RemoveName(SelectedSizeSet.Name)
                CommonMethods.SavePhotoSize(p)
                LoadSizeSet()
                SelectSize(i)
            End If
        End If
    End Sub

    Private Sub 編集ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 編集ToolStripMenuItem.Click
        btnEdit.PerformClick()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        btnAdd.PerformClick()
    End Sub

    Private Sub ListView1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseDoubleClick
        If ListView1.SelectedItems.Count = 1 Then btnEdit.PerformClick()
    End Sub

    Public Event ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs)

    Private Sub ListView1_ItemSelectionChanged(sender As Object, e As ListViewItemSelectionChangedEventArgs) Handles ListView1.ItemSelectionChanged
        SetContextMenu()
        RaiseEvent ItemSelectionChanged(sender, e)
    End Sub

    Private Sub SetContextMenu()
        ' The two context menus are swapped to match the selection, and edit is enabled only for a
        ' single row.
        If ListView1.SelectedItems.Count = 1 Then
            btnEdit.Enabled = True
            ListView1.ContextMenuStrip = ContextMenuStrip1
        Else
            btnEdit.Enabled = False
            ListView1.ContextMenuStrip = ContextMenuStrip2
        End If
    End Sub
End Class
