''' <summary>
''' Each test shows a Form1 as the program does and drives it through its own lists, text boxes and
''' buttons, reading what the window shows.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The Form1Tests constructor builds a new window for each test, so no selection or text
    ''' carries over from one test to the next.
    ''' </summary>
    Private ReadOnly Window As New BMP_PET_for_New_England.Form1()

    Public Sub New()
        ' The form is shown because a control reports Visible as False while its form is hidden.
        ' Without this, the visibility checks in the start and BMP tests could not tell shown
        ' boxes from hidden ones.
        Window.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Window.Dispose()
    End Sub

    ''' <summary>Picks the five lists, enters the size and the target, and clicks Calculate.</summary>
    Private Sub Calculate(ByVal landUse As Integer, ByVal pollutant As Integer, ByVal bmp As Integer, ByVal size As String, ByVal target As String, Optional ByVal infiltration As Integer = 0, Optional ByVal filterCourse As Integer = 0)
        ' Each assignment raises the list's selection event as it happens. The lists are set
        ' before the text boxes, so Calculate reads the selections and the entered text together.
        Window.ListBox1.SelectedIndex = landUse
        Window.ListBox2.SelectedIndex = pollutant
        Window.ListBox4.SelectedIndex = bmp
        Window.ListBox3.SelectedIndex = infiltration
        Window.ListBox5.SelectedIndex = filterCourse
        Window.TextBox15.Text = size
        Window.TextBox17.Text = target
        ' PerformClick runs the Calculate handler at once, on this thread, so the outputs can be
        ' read as soon as this call returns.
        Window.Button2.PerformClick()
    End Sub

    ''' <summary>Efficiency, first volume reduction, depth, second volume reduction.</summary>
    Private Function Outputs() As String()
        Return {Window.TextBox18.Text, Window.TextBox5.Text, Window.TextBox16.Text, Window.TextBox19.Text}
    End Function

    Private Function Selections() As Integer()
        ' The order is ListBox1 to ListBox5, which differs from Calculate's arguments: the BMP
        ' list sits at index 3 here. The default {0, 1, 0, 0, 0} means that pollutant index 1 is
        ' preselected.
        Return {Window.ListBox1.SelectedIndex, Window.ListBox2.SelectedIndex, Window.ListBox3.SelectedIndex, Window.ListBox4.SelectedIndex, Window.ListBox5.SelectedIndex}
    End Function

    Private Shared Sub AssertMessages(ByVal catcher As MessageCatcher, ByVal ParamArray texts As String())
        ' The count must match exactly and the texts must come in order. Contains is used because
        ' each caught message is the box's string fields joined with "|".
        Assert.Equal(texts.Length, catcher.Messages.Count)
        For i As Integer = 0 To texts.Length - 1
            Assert.Contains(texts(i), catcher.Messages(i))
        Next
    End Sub

    <Fact>
    Public Sub StartShowsTheDefaultSelectionsAndEmptyOutputs()
        Assert.Equal({0, 1, 0, 0, 0}, Selections())
        Assert.Equal({"0", "0"}, {Window.TextBox15.Text, Window.TextBox17.Text})
        Assert.Equal({"", ""}, {Window.TextBox16.Text, Window.TextBox18.Text})
        Assert.False(Window.TextBox5.Visible)
        Assert.False(Window.TextBox19.Visible)
        ' Silver marks the infiltration and filter-course lists as inactive until a BMP that uses
        ' them is chosen.
        Assert.Equal({Color.Silver, Color.Silver}, {Window.ListBox3.ForeColor, Window.ListBox5.ForeColor})
    End Sub

    <Fact>
    Public Sub CalculateGivesRemovalForTheSizeAndDepthForTheTarget()
        Calculate(1, 3, 0, "1.25", "97")
        Assert.Equal({"97", "", "1.25", ""}, Outputs())
    End Sub

    <Fact>
    Public Sub CalculateGivesVolumeReductionsForAPerviousSystem()
        Calculate(0, 1, 4, "0.7", "90", infiltration:=1)
        Assert.Equal({"87", "70", "0.8", "75"}, Outputs())
    End Sub

    <Fact>
    Public Sub CalculateGivesTheFilterCourseValueForTheFilterMediaBMP()
        Calculate(0, 1, 6, "0.7", "50", filterCourse:=1)
        Assert.Equal({"69", "", "0", ""}, Outputs())
    End Sub

    <Fact>
    Public Sub BMPChoiceShowsVolumeBoxesAndActivatesItsList()
        Dim volumeBoxes = {Window.TextBox5, Window.TextBox19, Window.TextBox20, Window.TextBox21, Window.TextBox22, Window.TextBox23}
        Window.ListBox4.SelectedIndex = 5
        Assert.All(volumeBoxes, Sub(box) Assert.True(box.Visible))
        ' BMP 5 shows all six volume boxes and activates only ListBox3. BMP 6 activates ListBox5
        ' instead, and BMP 2 activates neither.
        Assert.Equal({Color.Black, Color.Silver}, {Window.ListBox3.ForeColor, Window.ListBox5.ForeColor})
        Window.ListBox4.SelectedIndex = 6
        Assert.All(volumeBoxes, Sub(box) Assert.False(box.Visible))
        Assert.Equal({Color.Silver, Color.Black}, {Window.ListBox3.ForeColor, Window.ListBox5.ForeColor})
        Window.ListBox4.SelectedIndex = 2
        Assert.All(volumeBoxes, Sub(box) Assert.False(box.Visible))
        Assert.Equal({Color.Silver, Color.Silver}, {Window.ListBox3.ForeColor, Window.ListBox5.ForeColor})
    End Sub

    <Fact>
    Public Sub NonNumericEntryIsNotCalculatedAndRangesAreChecked()
        Using catcher As New MessageCatcher()
            Window.TextBox15.Text = "0.15"
            Window.TextBox17.Text = "26"
            ' The valid values entered first raise no message. Each non-numeric entry raises
            ' "numbers only" once, which accounts for the first two expected messages.
            Window.TextBox15.Text = "a"
            Window.TextBox17.Text = "b"
            ' A click on non-numeric input adds one message per box and sets the outputs to "0"
            ' and blank instead of calculating.
            Window.Button2.PerformClick()
            Assert.Equal({"0", "", "0", ""}, Outputs())
            ' The range check runs on entry, not only on click: 2.5 exceeds the size limit of 2,
            ' and 101 exceeds the efficiency limit of 100.
            Window.TextBox15.Text = "2.5"
            Window.TextBox17.Text = "101"
            AssertMessages(catcher, "Please enter numbers only.", "Please enter numbers only.", "Please check BMP size input", "Please check BMP efficiency input",
                           "Please enter a number between 0 and 2", "Please enter a number between 0 and 100")
        End Using
    End Sub

    <Fact>
    Public Sub CalculateChecksStoredInputsAndTheTwoInchDepth()
        Using catcher As New MessageCatcher()
            ' A size of 3 and a target of 120 give the two entry-range messages first, then two
            ' out-of-range messages on Calculate, and zeroed outputs.
            Calculate(0, 1, 0, "3", "120")
            AssertMessages(catcher, "between 0 and 2", "between 0 and 100", "The specified BMP size is out of range", "The specified BMP efficiency is out of range")
            Assert.Equal({"0", "", "0", ""}, Outputs())
            ' The list is cleared so that the next AssertMessages counts only the messages raised
            ' by the second Calculate.
            catcher.Messages.Clear()
            Calculate(0, 1, 1, "1", "20")
            AssertMessages(catcher, "The calculated treatment depth exceeds 2 inches")
        End Using
        ' Even after the warning that depth exceeds 2 inches, the efficiency for the size is still
        ' shown (12), while the depth stays 0.
        Assert.Equal({"12", "", "0", ""}, Outputs())
    End Sub

    <Fact>
    Public Sub RemovalBelowOnAndAtTheTopOfTheTabulatedDepths()
        ' These three cases cover a size of 0.04, below the first tabulated depth (21); 0.1, on a
        ' tabulated depth (19); and 2, the top of the range (89).
        Calculate(0, 3, 1, "0.04", "50")
        Assert.Equal("21", Window.TextBox18.Text)
        Calculate(0, 1, 0, "0.1", "50")
        Assert.Equal("19", Window.TextBox18.Text)
        Calculate(0, 1, 0, "2", "50")
        Assert.Equal("89", Window.TextBox18.Text)
    End Sub

    <Fact>
    Public Sub DepthBelowTheFirstValueAndAtARepeatedValue()
        ' A target of 9.5 lies below the first tabulated efficiency and gives 0.05. Targets of 96
        ' and 96.5 check the result at a repeated value.
        Calculate(0, 1, 0, "1", "9.5")
        Assert.Equal("0.05", Window.TextBox16.Text)
        Calculate(0, 3, 0, "1", "96")
        Assert.Equal("0.6", Window.TextBox16.Text)
        Calculate(0, 3, 0, "1", "96.5")
        Assert.Equal("0.9", Window.TextBox16.Text)
    End Sub

    <Fact>
    Public Sub VolumeReductionsBelowTheFirstDepthRunThroughTheOrigin()
        ' With a size of 0.04, the volume reductions come out as 15 and 19, along with an
        ' efficiency of 24 and a depth of 0.05.
        Calculate(0, 1, 4, "0.04", "29.5", infiltration:=5)
        Assert.Equal({"24", "15", "0.05", "19"}, Outputs())
    End Sub

    <Fact>
    Public Sub ChoosingTNWarnsAndTheChoiceStands()
        Using catcher As New MessageCatcher()
            Window.ListBox2.SelectedIndex = 0
            AssertMessages(catcher, "Currently not available")
        End Using
        Assert.Equal(0, Window.ListBox2.SelectedIndex)
        ' TN only warns: both the list and the form's Pollutant field keep index 0.
        Assert.Equal(0, Window.Pollutant)
    End Sub

    <Fact>
    Public Sub CalculateWithPollutantTNKeepsTheWindowOpenWithZeroes()
        Using catcher As New MessageCatcher()
            Window.ListBox2.SelectedIndex = 0
            Window.Button2.PerformClick()
            AssertMessages(catcher, "Currently not available", "Currently there is no TN data")
        End Using
        ' After the "no TN data" message the window stays open. The inputs return to "0" in silver
        ' and the outputs are zeroed.
        Assert.True(Window.Visible)
        Assert.Equal({"0", "", "0", ""}, Outputs())
        Assert.Equal({"0", "0"}, {Window.TextBox15.Text, Window.TextBox17.Text})
        Assert.Equal({Color.Silver, Color.Silver}, {Window.TextBox15.ForeColor, Window.TextBox17.ForeColor})
    End Sub

    <Fact>
    Public Sub ClearRestoresTheStart()
        Calculate(2, 3, 4, "0.5", "80", infiltration:=2, filterCourse:=1)
        ' Button3 resets every list, input, colour and output to the values the start test
        ' expects, except that outputs become blank rather than "0".
        Window.Button3.PerformClick()
        Assert.Equal({0, 1, 0, 0, 0}, Selections())
        Assert.Equal({"0", "0"}, {Window.TextBox15.Text, Window.TextBox17.Text})
        Assert.Equal({Color.Silver, Color.Silver}, {Window.TextBox15.ForeColor, Window.TextBox17.ForeColor})
        Assert.Equal({"", "", "", ""}, Outputs())
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Window.Button1.PerformClick()
        ' Button1 closes the form, and the test confirms this by checking that it is disposed.
        Assert.True(Window.IsDisposed)
    End Sub
End Class
