Imports System.Reflection

' Windows Forms state is shared, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as a user would, under Mono.
Friend Module Ui

    ' The texts of the message boxes closed so far, and the answer to the next dialog.
    Private ReadOnly Messages As New List(Of String)
    Friend Reply As Action(Of Form)

    Friend Function Open() As FlashMemory.Form1
        Dim f As New FlashMemory.Form1()
        Messages.Clear()
        ' A timer answers each modal window that the form opens, so that no test can hang on one.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, AddressOf Answer
        AddHandler f.FormClosed, Sub() t.Dispose()
        t.Start()
        f.Show()
        Return f
    End Function

    ' Closes a message box and keeps its text; hands a dialog to Reply once, or cancels it.
    Private Sub Answer(sender As Object, e As EventArgs)
        For Each w In Application.OpenForms.OfType(Of Form).ToArray()
            If w.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(w)))
                w.Close()
            ElseIf w.GetType().Name = "DialogForm" Then
                Dim r = Reply
                Reply = Nothing
                If r Is Nothing Then Click(w, "Cancel") Else r(w)
            End If
        Next
    End Sub

    ' The texts of the message boxes closed since the last call.
    Friend Function Said() As String()
        Said = Messages.ToArray()
        Messages.Clear()
    End Function

    ' Writes a Shift-JIS word list into a new temporary folder and returns its path.
    Friend Function WordFile(name As String, ParamArray items() As String) As String
        Dim dir = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        Dim file = IO.Path.Combine(dir, name)
        IO.File.WriteAllLines(file, items, Text.Encoding.GetEncoding(932))
        Return file
    End Function

    ' Calls a control's protected On<name>, as the window system would for a drop or a key.
    Friend Sub Raise(c As Control, name As String, e As EventArgs)
        c.GetType().GetMethod("On" & name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Friend Sub Drop(f As FlashMemory.Form1, ParamArray files() As String)
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, files), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(f.CheckedListBox1, "DragEnter", e)
        If e.Effect <> DragDropEffects.None Then Raise(f.CheckedListBox1, "DragDrop", e)
    End Sub

    ' Drops the files, checks them all and sets a grid of rows by columns.
    Friend Function SetGrid(rows As Integer, columns As Integer, ParamArray files() As String) As FlashMemory.Form1
        Dim f = Open()
        Drop(f, files)
        f.BtnCheck.PerformClick()
        f.NumericUpDown2.Value = rows
        f.NumericUpDown3.Value = columns
        f.BtnSet.PerformClick()
        Return f
    End Function

    ' The grid's texts, column by column.
    Friend Function Cells(f As FlashMemory.Form1) As String()
        Return f.SplitContainer2.Panel2.Controls.Cast(Of Control).Select(Function(c) c.Text).ToArray()
    End Function

    Friend Function Parts(Of T As Control)(c As Control) As List(Of T)
        Dim found = c.Controls.OfType(Of T).ToList()
        For Each child As Control In c.Controls
            found.AddRange(Parts(Of T)(child))
        Next
        Return found
    End Function

    Friend Sub Click(w As Control, caption As String)
        Parts(Of Button)(w).First(Function(b) b.Text = caption).PerformClick()
    End Sub

    ' Lets timers run until done is true, for ten seconds at most.
    Friend Function Until(done As Func(Of Boolean)) As Boolean
        Dim limit = Now.AddSeconds(10)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return done()
    End Function
End Module
