''' <summary>
''' Dialog that adds a named trimming ratio: OK checks the name, loads the stored list, lets
''' StoreSizeSet place the new entry, saves the list and closes with OK. Subclasses change only
''' where the entry goes, by overriding StoreSizeSet.
''' </summary>
Public Class SizeAddForm

    Private Sub SizeAddForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = MainForm.AppTitle & " - トリミング比率の追加"
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' A blank or spaces-only name is rejected and the form stays open.
        If txtName.Text.Trim() = "" Then
            MsgBox("トリミング比率の名前を入力してください。", vbOKOnly + vbExclamation, MainForm.AppTitle)
            Return
        End If
        Dim p As SizeSetCollection = CommonMethods.LoadPhotoSize
        StoreSizeSet(p, New SizeSet(txtName.Text, nudHeight.Value, nudWidth.Value))
        CommonMethods.SavePhotoSize(p)
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' 入力された比率を一覧に加える
    ''' </summary>
    Protected Overridable Sub StoreSizeSet(ByVal photoSize As SizeSetCollection, ByVal sizeSet As SizeSet)
        photoSize.Add(sizeSet)
    End Sub

End Class
