''' <summary>
''' Checks the form that startup creates. Start subclasses the application class to call its
''' protected OnCreateMainForm and show MainForm, and the test then reads the initial title, list
''' and buttons.
''' </summary>
Public Class StartTests

    ' Opens the main form the way the program's start does.
    Private Class Start
        Inherits FlashMemory.My.MyApplication
        Public Function Open() As FlashMemory.Form1
            OnCreateMainForm()
            MainForm.Show()
            Return DirectCast(MainForm, FlashMemory.Form1)
        End Function
    End Class

    <Fact>
    Public Sub StartShowsMainWindow()
        Dim f = New Start().Open()
        Assert.Equal("FlashMemory", f.Text)
        Assert.Empty(f.CheckedListBox1.Items)
        Assert.Equal("check all", f.BtnCheck.Text)
        Assert.True(f.BtnSet.Enabled)
        f.Close()
    End Sub
End Class
