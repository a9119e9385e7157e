''' <summary>
''' Covers adding word files to the checked list by the open dialog, the menu and drag-and-drop,
''' plus check-all and clear. Choose builds a Reply that Ui's timer hands to the next dialog only:
''' it fills the dialog's second combo box and clicks Open. The list shows only file names, but Set
''' reads the stored paths. The tests check this by comparing the cells with the files' contents,
''' including after Clear.
''' </summary>
Public Class ListTests

    ' Answers the open dialog with the given files.
    Private Function Choose(ParamArray files() As String) As Action(Of Form)
        Return Sub(w)
                   ' Each path is quoted and the paths are joined by spaces, so two files become
                   ' "a" "b" in one text box.
                   Parts(Of ComboBox)(w)(1).Text = String.Join(" ", files.Select(Function(p) """" & p & """"))
                   Click(w, "Open")
               End Sub
    End Function

    <Fact>
    Public Sub OpenByButtonAndMenuAddsNamesAndKeepsPaths()
        Dim a = WordFile("a.txt", "a1", "a2"), b = WordFile("b.txt", "b1", "b2"), c = WordFile("c.txt", "c1", "c2")
        Dim f = Open()
        Reply = Choose(a, b)
        f.BtnOpen.PerformClick()
        ' Reply is consumed by the first dialog, so it is set again before the menu opens the
        ' second one.
        Reply = Choose(c)
        f.openOToolStripMenuItem.PerformClick()
        Assert.Equal({"a.txt", "b.txt", "c.txt"}, f.CheckedListBox1.Items.Cast(Of String))
        ' Six rows in one column fit all six items, so Cells shows the whole list in file order.
        f.NumericUpDown2.Value = 6
        f.BtnCheck.PerformClick()
        f.BtnSet.PerformClick()
        Assert.Equal({"a1", "a2", "b1", "b2", "c1", "c2"}, Cells(f))
        f.Close()
    End Sub

    <Fact>
    Public Sub DropAddsFilesAndRefusesOtherData()
        Dim f = SetGrid(4, 1, WordFile("a.txt", "a1", "a2"), WordFile("b.txt", "b1", "b2"))
        Assert.Equal({"a.txt", "b.txt"}, f.CheckedListBox1.Items.Cast(Of String))
        Assert.Equal({"a1", "a2", "b1", "b2"}, Cells(f))
        ' Plain text instead of a file drop. DragEnter must leave Effect at None, which Drop in Ui
        ' uses to skip DragDrop.
        Dim e As New DragEventArgs(New DataObject(DataFormats.Text, "a1"), 0, 0, 0, DragDropEffects.All, DragDropEffects.Copy)
        Raise(f.CheckedListBox1, "DragEnter", e)
        Assert.Equal(DragDropEffects.None, e.Effect)
        f.Close()
    End Sub

    <Fact>
    Public Sub CheckAllTogglesEveryFile()
        Dim f = Open()
        Drop(f, WordFile("a.txt", "a1", "a2"), WordFile("b.txt", "b1", "b2"))
        f.BtnCheck.PerformClick()
        Assert.Equal(2, f.CheckedListBox1.CheckedItems.Count)
        ' The button's caption flips between its two states along with the checks.
        Assert.Equal("uncheck", f.BtnCheck.Text)
        f.BtnCheck.PerformClick()
        Assert.Equal(0, f.CheckedListBox1.CheckedItems.Count)
        Assert.Equal("check all", f.BtnCheck.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ClearEmptiesListGridAndLabelsAndForgetsPaths()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2"))
        f.BtnClear.PerformClick()
        Assert.Empty(f.CheckedListBox1.Items)
        Assert.Empty(Cells(f))
        Assert.Equal("", f.Lbtime.Text)
        Assert.Equal("", f.Lbitem.Text)
        ' A file dropped after clear is read from its own path, not from the cleared one.
        Drop(f, WordFile("b.txt", "b1", "b2"))
        f.CheckedListBox1.SetItemChecked(0, True)
        f.BtnSet.PerformClick()
        Assert.Equal({"b1", "b2"}, Cells(f))
        f.Close()
    End Sub
End Class
