''' <summary>
''' Ratio presets (SizeSelector with SizeAddForm and SizeEditForm) and the XML files that keep them.
''' </summary>
Public Class PresetTests
    Inherits ProgramTest

    ''' <summary>
    ''' Each row becomes "name HxW", with column 1 as the height and column 2 as the width, so
    ''' height 10 and width 7 read "10x7".
    ''' </summary>
    Private Function Rows(ByVal selector As SizeSelector) As String()
        Return selector.ListView1.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & " " & i.SubItems(1).Text & "x" & i.SubItems(2).Text).ToArray()
    End Function

    <Test>
    Public Sub PresetsAreAddedEditedAndCancelledThroughTheList()
        ' The selector is placed on a shown host form so that its list and buttons work as they do
        ' in a window.
        Using host As New Form, selector As New SizeSelector
            host.Controls.Add(selector)
            host.Show()
            ' With the trimde folder deleted in StartProgram, the list starts with six presets.
            selector.LoadSizeSet()
            Assert.That(Rows(selector), Has.Length.EqualTo(6))
            OnDialog(Of SizeAddForm)(Sub(f)
                                         f.txtName.Text = "名刺"
                                         f.nudHeight.Value = 10
                                         f.nudWidth.Value = 7
                                         f.btnOK.PerformClick()
                                     End Sub)
            selector.btnAdd.PerformClick()
            Assert.That(Rows(selector), Does.Contain("名刺 10x7"))
            ' The added preset becomes the selection, so Edit then opens on it with height 10.
            Assert.That(selector.SelectedSizeSet.Name, [Is].EqualTo("名刺"))

            OnDialog(Of SizeEditForm)(Sub(f)
                                          Assert.That(f.nudHeight.Value, [Is].EqualTo(10))
                                          f.txtName.Text = "名刺2"
                                          f.nudWidth.Value = 6
                                          f.btnOK.PerformClick()
                                      End Sub)
            selector.btnEdit.PerformClick()
            Assert.That(Rows(selector), Does.Contain("名刺2 10x6").And.Not.Contain("名刺 10x7"))
            ' Editing replaces the preset in the saved file instead of adding one: six plus the
            ' single added preset makes seven.
            Assert.That(CommonMethods.LoadPhotoSize().Items, Has.Count.EqualTo(7))

            OnDialog(Of SizeEditForm)(Sub(f)
                                          f.nudWidth.Value = 9
                                          f.btnCancel.PerformClick()
                                      End Sub)
            ' Cancel must leave the edited row as it was.
            selector.btnEdit.PerformClick()
            Assert.That(Rows(selector), Does.Contain("名刺2 10x6"))
        End Using
    End Sub

    <Test>
    Public Sub AnEmptyNameIsNotStored()
        Using host As New Form, selector As New SizeSelector
            host.Controls.Add(selector)
            host.Show()
            selector.LoadSizeSet()
            ' A name of one space is refused with a message, and the dialog stays open until
            ' Cancel.
            OnDialog(Of SizeAddForm)(Sub(f)
                                         OnMessageBox()
                                         f.txtName.Text = " "
                                         f.btnOK.PerformClick()
                                         Assert.That(f.Visible, [Is].True)
                                         f.btnCancel.PerformClick()
                                     End Sub)
            selector.btnAdd.PerformClick()
            Assert.That(Messages, Has.Count.EqualTo(1))
            ' Nothing was added, so the list keeps its six presets.
            Assert.That(Rows(selector), Has.Length.EqualTo(6))
        End Using
    End Sub

    <Test>
    Public Sub PresetListGoesThroughXmlAndRemovesByName()
        ' The default list minus the square preset is saved, then loaded back.
        Dim presets As SizeSetCollection = CommonMethods.InitPhotoSize()
        presets.RemoveName("スクエア")
        CommonMethods.SavePhotoSize(presets)
        Dim loaded As SizeSetCollection = CommonMethods.LoadPhotoSize()
        ' Names, heights, widths and their order all survive the XML round trip, and the loaded
        ' items are SizeSet objects.
        Assert.That(loaded.Items.Select(Function(s) s.Name & " " & s.Height & "x" & s.Width),
                    [Is].EqualTo(presets.Items.Select(Function(s) s.Name & " " & s.Height & "x" & s.Width)))
        Assert.That(loaded.Items.Select(Function(s) s.Name), Has.No.Member("スクエア"))
        Assert.That(loaded.Items, Has.Count.EqualTo(5))
        Assert.That(loaded.Items(0), [Is].InstanceOf(Of SizeSet))
    End Sub

    <Test>
    Public Sub SettingsGoThroughXmlWithTheChosenRatio()
        ' The preset is 9 high and 16 wide, so PhotoSize, given as width then height, is (16, 9),
        ' and PhotoRatio is width over height, 16 / 9.
        Dim settings As New Settings With {.PhotoSizeSet = New SizeSet("横長(9×16)", 9, 16), .FixedSizeFlag = True, .FixedSizeDirection = False, .FixedSizeHeight = 640}
        CommonMethods.SaveDefault(settings)
        Dim loaded As Settings = CommonMethods.LoadDefault()
        Assert.That(loaded.PhotoSizeSet.Name, [Is].EqualTo("横長(9×16)"))
        Assert.That(loaded.PhotoSize, [Is].EqualTo(New Size(16, 9)))
        Assert.That(loaded.PhotoRatio, [Is].EqualTo(16 / 9))
        Assert.That(loaded.FixedSizeDirection, [Is].False)
        Assert.That(loaded.FixedSizeHeight, [Is].EqualTo(640))
    End Sub

End Class
