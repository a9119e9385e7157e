Public Class GridTests

    Private Function Key(f As FlashMemory.Form1, k As Keys) As List(Of String)
        Return Answer(Sub() Raise(f, "KeyUp", New KeyEventArgs(k)))
    End Function

    <Fact>
    Public Sub SetReadsCheckedFilesInListOrderColumnByColumn()
        Dim f = Open()
        Drop(f, WordFile("a.txt", "りんご", "犬"), WordFile("b.txt", "b1", "b2"), WordFile("c.txt", "c1", "c2", "c3"))
        f.CheckedListBox1.SetItemChecked(2, True)
        f.CheckedListBox1.SetItemChecked(0, True)
        f.NumericUpDown2.Value = 2
        f.NumericUpDown3.Value = 2
        f.BtnSet.PerformClick()
        Assert.Equal({"りんご", "犬", "c1", "c2"}, Cells(f))
        Dim cell = f.SplitContainer2.Panel2.Controls
        Assert.Equal(cell(0).Left, cell(1).Left)
        Assert.True(cell(1).Top > cell(0).Top AndAlso cell(2).Left > cell(0).Left)
        Assert.Equal("4/5", f.Lbitem.Text)
        Assert.Equal("0秒", f.Lbtime.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RandomShowsEveryItemOnce()
        Dim items = {"a", "b", "c", "d", "e", "f", "g", "h"}
        Dim f = Open()
        Drop(f, WordFile("a.txt", items))
        f.BtnCheck.PerformClick()
        f.RbtRandom.Checked = True
        f.NumericUpDown2.Value = 4
        f.NumericUpDown3.Value = 2
        f.BtnSet.PerformClick()
        Assert.Equal(items, Cells(f).OrderBy(Function(s) s))
        f.Close()
    End Sub

    <Fact>
    Public Sub NextAndRightKeyPageOnAndStopAtTheEnd()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5", "a6"))
        Assert.Empty(Answer(Sub() f.BtnNext.PerformClick()))
        Assert.Equal({"a3", "a4"}, Cells(f))
        Assert.Equal("4/6", f.Lbitem.Text)
        Assert.Empty(Key(f, Keys.Right))
        Assert.Equal({"a5", "a6"}, Cells(f))
        Assert.Equal({"最後のアイテムです"}, Answer(Sub() f.BtnNext.PerformClick()))
        Assert.Equal({"最後のアイテムです"}, Key(f, Keys.Right))
        Assert.Equal({"a5", "a6"}, Cells(f))
        Assert.Equal("6/6", f.Lbitem.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RepeatWrapsToTheFirstPage()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4"))
        f.CheckBox1.Checked = True
        f.BtnNext.PerformClick()
        Assert.Empty(Answer(Sub() f.BtnNext.PerformClick()))
        Assert.Equal({"a1", "a2"}, Cells(f))
        Assert.Equal("2/4", f.Lbitem.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BackAndLeftKeyGoBackAndStopAtTheFirstPage()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5", "a6"))
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        Assert.Empty(Answer(Sub() f.BtnBack.PerformClick()))
        Assert.Equal({"a3", "a4"}, Cells(f))
        Assert.Equal("4/6", f.Lbitem.Text)
        Assert.Empty(Key(f, Keys.Left))
        Assert.Equal({"a1", "a2"}, Cells(f))
        Assert.Equal({"最初のアイテムです"}, Answer(Sub() f.BtnBack.PerformClick()))
        Assert.Equal({"最初のアイテムです"}, Key(f, Keys.Left))
        Assert.Equal({"a1", "a2"}, Cells(f))
        Assert.Equal("1/6", f.Lbitem.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShortLastPageWarnsOnceOnTheWayBack()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5"))
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        Answer(Sub() f.BtnNext.PerformClick())
        Const shift = "この位置からの戻りは表示位置がずれる可能性があります"
        Assert.Equal({shift}, Answer(Sub() f.BtnBack.PerformClick()))
        Assert.Equal("3/5", f.Lbitem.Text)
        Assert.DoesNotContain(shift, Answer(Sub() f.BtnBack.PerformClick()))
        Key(f, Keys.Right)
        f.BtnNext.PerformClick()
        Answer(Sub() f.BtnNext.PerformClick())
        Assert.Equal({shift}, Key(f, Keys.Left))
        f.Close()
    End Sub

    <Fact>
    Public Sub ShortListOnALargerGridCountsOnlyItsItems()
        Dim f = SetGrid(3, 1, WordFile("a.txt", "a1", "a2"))
        Assert.Equal({"a1", "a2", ""}, Cells(f))
        Assert.Equal("2/2", f.Lbitem.Text)
        f.Close()
    End Sub
End Class
