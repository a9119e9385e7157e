''' <summary>
''' Exercises the menu commands. Output saves the current item order, Font and background colour
''' restyle the grid and nearby controls, Version shows a message, and Close disposes the form.
''' Every dialog is answered through Ui's Reply, which finds controls by type or type name and
''' clicks buttons by caption.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub OutputSavesItemsInTheirCurrentOrderAsShiftJis()
        ' An item-less WordFile makes an empty file in a fresh temporary folder, and only that
        ' folder is used, as the target for saves.
        Dim folder = IO.Path.GetDirectoryName(WordFile("x.txt"))
        Dim saved = ""
        ' The lambda reads saved when the dialog opens, so one action serves both saves with
        ' different paths.
        Dim save As Action(Of Form) = Sub(w)
                                          Parts(Of ComboBox)(w)(1).Text = saved
                                          Click(w, "Save")
                                      End Sub
        ' Before any Set nothing is loaded, and the file is left empty.
        Dim f = Open()
        saved = IO.Path.Combine(folder, "none.txt")
        Reply = save
        f.OutputToolStripMenuItem.PerformClick()
        Assert.Empty(IO.File.ReadAllBytes(saved))
        f.Close()
        f = SetGrid(6, 1, WordFile("a.txt", "りんご", "犬", "c", "d", "e", "f"))
        f.RbtRandom.Checked = True
        ' Set is pressed again after choosing random, so the saved order is the shuffled one shown
        ' in the grid, not the file order.
        f.BtnSet.PerformClick()
        saved = IO.Path.Combine(folder, "out.txt")
        Reply = save
        f.OutputToolStripMenuItem.PerformClick()
        Dim expected = String.Concat(Cells(f).Select(Function(item) item & Environment.NewLine))
        ' Each cell's text is followed by a newline and encoded in code page 932, matching how
        ' WordFile writes its lists.
        Assert.Equal(Text.Encoding.GetEncoding(932).GetBytes(expected), IO.File.ReadAllBytes(saved))
        f.Close()
    End Sub

    <Fact>
    Public Sub FontGoesToGridCaptionsAndNextSet()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2"))
        Reply = Sub(w)
                    Parts(Of ListBox)(w)(0).SelectedItem = "36"
                    Parts(Of ComboBox)(w).First(Function(b) b.GetType().Name = "ColorComboBox").SelectedIndex = 9 ' Red
                    Click(w, "OK")
                End Sub
        f.fontFToolStripMenuItem.PerformClick()
        Dim cell = f.SplitContainer2.Panel2.Controls(0)
        Assert.Equal(36.0F, cell.Font.Size)
        ' The colour reaches both the grid cell and captions outside the grid, such as Label1 and
        ' the auto radio button.
        Assert.Equal({Drawing.Color.Red, Drawing.Color.Red, Drawing.Color.Red}, {cell.ForeColor, f.Label1.ForeColor, f.RbtAuto.ForeColor})
        ' Set rebuilds the cells, so these checks show that the new cells also take the chosen
        ' font and colour.
        f.BtnSet.PerformClick()
        cell = f.SplitContainer2.Panel2.Controls(0)
        Assert.Equal(36.0F, cell.Font.Size)
        Assert.Equal(Drawing.Color.Red, cell.ForeColor)
        f.Close()
    End Sub

    <Fact>
    Public Sub BackgroundGoesToGridAndPanelsAndIsKeptForTheNextDialog()
        Dim f = SetGrid(2, 1, WordFile("a.txt", "a1", "a2"))
        Dim before = f.SplitContainer2.Panel2.BackColor
        ' Joins the dialog's text boxes from the fourth on with commas, which the test compares
        ' with the applied colour's R, G and B.
        Dim rgb As Func(Of Form, String) = Function(w) String.Join(",", Parts(Of TextBox)(w).Skip(3).Select(Function(b) b.Text))
        Dim chosen = "", shown = ""
        Reply = Sub(w)
                    Dim colours = Parts(Of Control)(w).First(Function(c) c.GetType().Name = "BaseColorControl").Controls
                    ' Clicking the first swatch in the base colour control picks a colour, and its
                    ' values are read back before OK.
                    Raise(colours(0), "Click", EventArgs.Empty)
                    chosen = rgb(w)
                    Click(w, "OK")
                End Sub
        f.bcSToolStripMenuItem.PerformClick()
        Dim back = f.SplitContainer2.Panel2.BackColor
        Assert.NotEqual(before, back)
        Assert.Equal(chosen, String.Join(",", back.R, back.G, back.B))
        Assert.Equal({back, back}, {f.SplitContainer1.Panel2.BackColor, f.SplitContainer2.Panel2.Controls(0).BackColor})
        Reply = Sub(w)
                    shown = rgb(w)
                    Click(w, "Cancel")
                End Sub
        f.bcSToolStripMenuItem.PerformClick()
        ' The cancelled dialog showed the values chosen before, so it opens on the last applied
        ' colour.
        Assert.Equal(chosen, shown)
        f.Close()
    End Sub

    <Fact>
    Public Sub VersionShowsItsMessage()
        Dim f = Open()
        f.versionVToolStripMenuItem.PerformClick()
        Assert.StartsWith("version 1.1", Said().Single())
        f.Close()
    End Sub

    <Fact>
    Public Sub CloseClosesTheWindow()
        Dim f = Open()
        f.closeXToolStripMenuItem.PerformClick()
        ' The menu command itself disposes the form, so no Close call follows.
        Assert.True(f.IsDisposed)
    End Sub
End Class
