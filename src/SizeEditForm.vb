''' <summary>
''' SizeSelector が txtName・nudHeight・nudWidth に入れた比率を編集する
''' </summary>
Public Class SizeEditForm
    Inherits SizeAddForm

    Private orgName As String

    Private Sub SizeEditForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = MainForm.AppTitle & " - トリミング比率の編集"
        ' Captured on Load, before any edit, so a renamed ratio still finds its original entry.
        orgName = txtName.Text
    End Sub

    ''' <summary>
    ''' 開いたときの名前の比率を置き換える
    ''' </summary>
    Protected Overrides Sub StoreSizeSet(ByVal photoSize As SizeSetCollection, ByVal sizeSet As SizeSet)
        Dim i As Integer = photoSize.Items.FindIndex(Function(s) s.Name = orgName)
        ' Only the first entry with the old name is replaced; if that entry is gone, the edit is
        ' added as new.
        If i < 0 Then
            photoSize.Add(sizeSet)
        Else
            photoSize.Items(i) = sizeSet
        End If
    End Sub

End Class
