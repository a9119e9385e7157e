''' <summary>
''' Checks how Set fills the grid and how Next, Back and the arrow keys page through it. Each form
''' comes from SetGrid, or from Open and Drop. Cells reads the grid back column by column, and Said
''' returns the message box texts collected since its last call. Lbitem is read as the position of
''' the last shown item over the total, so the first two-item page of six reads 2/6 and the next
''' reads 4/6.
''' </summary>
Public Class GridTests

    ''' <summary>
    ''' KeyUp is raised on the form itself, so the arrow handling runs without a real keyboard or
    ''' focus.
    ''' </summary>
    Private Sub Key(f As FlashMemory.Form1, k As Keys)
        Raise(f, "KeyUp", New KeyEventArgs(k))
    End Sub

    <Fact>
    Public Sub SetReadsCheckedFilesInListOrderColumnByColumn()
        Dim f = Open()
        Drop(f, WordFile("a.txt", "りんご", "犬"), WordFile("b.txt", "b1", "b2"), WordFile("c.txt", "c1", "c2", "c3"))
        ' Checking index 2 before index 0 shows that file order comes from the list, not from the
        ' order of checking. The unchecked b.txt contributes nothing.
        f.CheckedListBox1.SetItemChecked(2, True)
        f.CheckedListBox1.SetItemChecked(0, True)
        f.NumericUpDown2.Value = 2
        f.NumericUpDown3.Value = 2
        f.BtnSet.PerformClick()
        Assert.Equal({"りんご", "犬", "c1", "c2"}, Cells(f))
        Dim cell = f.SplitContainer2.Panel2.Controls
        Assert.Equal(cell(0).Left, cell(1).Left)
        Assert.True(cell(1).Top > cell(0).Top AndAlso cell(2).Left > cell(0).Left)
        ' The two checked files hold five items, and a 2-by-2 grid shows the first four, hence
        ' 4/5.
        Assert.Equal("4/5", f.Lbitem.Text)
        Assert.Equal("0秒", f.Lbtime.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RandomShowsEveryItemOnce()
        Dim items = {"a", "b", "c", "d", "e", "f", "g", "h"}
        Dim f = SetGrid(4, 2, WordFile("a.txt", items))
        f.RbtRandom.Checked = True
        f.BtnSet.PerformClick()
        Assert.NotEqual(items, Cells(f))
        ' Sorting the cells must give back the items, so the shuffled order drops none and repeats
        ' none.
        Assert.Equal(items, Cells(f).OrderBy(Function(s) s))
        f.Close()
    End Sub

    <Fact>
    Public Sub NextAndRightKeyPageOnAndStopAtTheEnd()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5", "a6"))
        f.BtnNext.PerformClick()
        Assert.Equal({"a3", "a4"}, Cells(f))
        Assert.Equal("4/6", f.Lbitem.Text)
        Key(f, Keys.Right)
        Assert.Equal({"a5", "a6"}, Cells(f))
        Assert.Empty(Said())
        f.BtnNext.PerformClick()
        ' On the last page, Next leaves the grid as it is and shows one message. Right there shows
        ' the same message again.
        Assert.Equal({"最後のアイテムです"}, Said())
        Key(f, Keys.Right)
        Assert.Equal({"最後のアイテムです"}, Said())
        Assert.Equal({"a5", "a6"}, Cells(f))
        Assert.Equal("6/6", f.Lbitem.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RepeatWrapsToTheFirstPage()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4"))
        f.CheckBox1.Checked = True
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        Assert.Empty(Said())
        ' With repeat checked, the second Next from the last page wraps to a1 and a2 without a
        ' message.
        Assert.Equal({"a1", "a2"}, Cells(f))
        Assert.Equal("2/4", f.Lbitem.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub BackAndLeftKeyGoBackAndStopAtTheFirstPage()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5", "a6"))
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        f.BtnBack.PerformClick()
        Assert.Equal({"a3", "a4"}, Cells(f))
        Assert.Equal("4/6", f.Lbitem.Text)
        Key(f, Keys.Left)
        Assert.Equal({"a1", "a2"}, Cells(f))
        Assert.Empty(Said())
        f.BtnBack.PerformClick()
        Assert.Equal({"最初のアイテムです"}, Said())
        Key(f, Keys.Left)
        Assert.Equal({"最初のアイテムです"}, Said())
        Assert.Equal({"a1", "a2"}, Cells(f))
        Assert.Equal("1/6", f.Lbitem.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub ShortLastPageWarnsOnceOnTheWayBack()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2", "a3", "a4", "a5"))
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        ' Five items on a 2-by-1 grid give pages a1-a2, a3-a4 and a lone a5. The third Next hits
        ' the end, and its message is discarded here.
        Said()
        Const shift = "この位置からの戻りは表示位置がずれる可能性があります"
        f.BtnBack.PerformClick()
        Assert.Equal({shift}, Said())
        ' Stepping back two from position 5 lands on 3/5 rather than the earlier 4/5, and only
        ' this step warns.
        Assert.Equal("3/5", f.Lbitem.Text)
        f.BtnBack.PerformClick()
        Assert.DoesNotContain(shift, Said())
        Key(f, Keys.Right)
        f.BtnNext.PerformClick()
        f.BtnNext.PerformClick()
        Said()
        ' After paging forward to the short last page again, Left warns just as Back did.
        Key(f, Keys.Left)
        Assert.Equal({shift}, Said())
        f.Close()
    End Sub

    <Fact>
    Public Sub ShortListOnALargerGridCountsOnlyItsItems()
        Dim f = SetGrid(3, 1, WordFile("a.txt", "a1", "a2"))
        ' Three cells but only two items: the spare cell stays empty, and Lbitem counts only the
        ' items.
        Assert.Equal({"a1", "a2", ""}, Cells(f))
        Assert.Equal("2/2", f.Lbitem.Text)
        f.Close()
    End Sub
End Class
