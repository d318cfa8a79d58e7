Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly Window As New BMP_PET_for_New_England.Form1()

    Public Sub New()
        Window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub

    <Fact>
    Public Sub StartShowsTheDefaultSelectionsAndEmptyOutputs()
        Assert.Equal({0, 1, 0, 0, 0}, {Window.ListBox1.SelectedIndex, Window.ListBox2.SelectedIndex, Window.ListBox3.SelectedIndex, Window.ListBox4.SelectedIndex, Window.ListBox5.SelectedIndex})
        Assert.Equal("0", Window.TextBox15.Text)
        Assert.Equal("0", Window.TextBox17.Text)
        Assert.Equal("", Window.TextBox16.Text)
        Assert.Equal("", Window.TextBox18.Text)
        Assert.False(Window.TextBox5.Visible)
        Assert.False(Window.TextBox19.Visible)
        Assert.Equal(Color.Silver, Window.ListBox3.ForeColor)
        Assert.Equal(Color.Silver, Window.ListBox5.ForeColor)
    End Sub

    <Fact>
    Public Sub CalculateWithPollutantTN()
        Using catcher As New MessageCatcher()
            Window.ListBox2.SelectedIndex = 0
            Window.Button2.PerformClick()
            Assert.Equal(2, catcher.Messages.Count)
            Assert.Contains("Currently there is no TN data", catcher.Messages(1))
        End Using
        Assert.True(Window.Visible)
        Assert.Equal({"0", "0"}, {Window.TextBox16.Text, Window.TextBox18.Text})
        Assert.Equal({"0", "0"}, {Window.TextBox15.Text, Window.TextBox17.Text})
        Assert.Equal(Color.Silver, Window.TextBox15.ForeColor)
        Assert.Equal(Color.Silver, Window.TextBox17.ForeColor)
    End Sub
End Class
