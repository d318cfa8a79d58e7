Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Runoff_Input As Double
    Public BMPefficiency_Input As Double
    Public Runoff_Output As Decimal
    Public BMPefficiency_Output As Integer
    Public VolumeReduction_Output1 As Integer
    Public VolumeReduction_Output2 As Integer

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TextBox16.Text = "" 'Clear the textbox for runoff output'
        TextBox18.Text = "" 'Clear the textbox for BMP efficiency output'
        TextBox5.Text = "" 'Clear the textbox for volume reduction output1'
        TextBox19.Text = "" 'Clear the textbox for volume reduction output2'
        ' Outputs are zeroed before any checks, so when Calc is skipped the boxes show 0 rather
        ' than the previous result.
        BMPefficiency_Output = 0 'Clear variable for BMP efficiency'
        Runoff_Output = 0 'Clear variable for runoff'
        VolumeReduction_Output1 = 0 'Clear variable for volume reduction 1'
        VolumeReduction_Output2 = 0 'Clear variable for volume reduction 2'

        If Not IsDBNull(TextBox15.Text) Then 'Check if BMP size has an entry'
            If IsNumeric(TextBox15.Text) Then 'Check if the entry for BMP size is a number'
                ' Tests the value stored by TextBox15_TextChanged, not the current text; if the
                ' text is not numeric, Runoff_Input still holds its last numeric value.
                If Runoff_Input < 0 Or Runoff_Input > 2 Then 'Check that BMP size is within range'
                    MsgBox("The specified BMP size is out of range")
                    TextBox18.Text = "" 'Clear the textbox for BMP efficiency'
                End If
            Else
                MsgBox("Please check BMP size input")
                TextBox18.Text = "" ' Clear the textbox for BMP efficiency'
            End If
        End If

        If Not IsDBNull(TextBox17.Text) Then 'Check if BMP efficiency has an entry'
            If IsNumeric(TextBox17.Text) Then 'Check if the entry for the BMP efficiency is a number'
                If BMPefficiency_Input < 0 Or BMPefficiency_Input > 100 Then 'Check that BMP efficiency is within range'
                    MsgBox("The specified BMP efficiency is out of range")
                    TextBox16.Text = "" 'Clear the textbox for runoff output'
                End If
            Else
                MsgBox("Please check BMP efficiency input")
                TextBox16.Text = "" 'Clear the textbox for runoff output'
            End If
        End If

        ' Calc runs only when both entries are numbers and both stored inputs are in range;
        ' otherwise the zeroed outputs are displayed below.
        If IsNumeric(TextBox15.Text) And IsNumeric(TextBox17.Text) And (Runoff_Input >= 0 And Runoff_Input <= 2) And (BMPefficiency_Input >= 0 And BMPefficiency_Input <= 100) Then 'Check that both BMP size and efficiency are within range'
            Calc(LandUse, BMP, Pollutant, Runoff_Input, BMPefficiency_Input, Infiltration, FilterCourse) 'If both are within range, call the Calc function to calculate'
        End If
        TextBox18.Text = BMPefficiency_Output 'Display the BMP efficiency'
        TextBox16.Text = Runoff_Output 'Display the runoff'

        ' For any other BMP the volume reduction boxes stay empty because they were cleared at the
        ' start.
        If BMP = 4 Or BMP = 5 Then 'Check the BMP selection and display the appropriate result for a pervious/porous system'
            TextBox5.Text = VolumeReduction_Output1
            TextBox19.Text = VolumeReduction_Output2
        End If
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged 'BMP size textbox'
        ' Any edit ends the silver placeholder look set by the clear button.
        TextBox15.ForeColor = Color.Black 'Change the font color to black when a valid entry is present in the textbox'


        ' Runs on every keystroke, so a partial entry such as "-" or "." shows this message; an
        ' empty box does not.
        If Not String.IsNullOrEmpty(TextBox15.Text) Then 'Check that BMP sizeinput is a number'
            If Not IsNumeric(TextBox15.Text) Then
                MsgBox("Please enter numbers only.", MsgBoxStyle.Information)
                TextBox18.Text = "" 'Clear the textbox for BMP efficiency'
            End If
        End If

        ' Non-numeric text leaves Runoff_Input unchanged, so it keeps the last numeric entry.
        If IsNumeric(TextBox15.Text) Then 'Check if BMP size entry is within the allowable range (0 - 2 inches)'
            ' An out-of-range value is still stored; Button2_Click checks it again before calling
            ' Calc.
            Runoff_Input = CDbl(TextBox15.Text)
            If Runoff_Input < 0 Or Runoff_Input > 2 Then
                MsgBox("Please enter a number between 0 and 2", MsgBoxStyle.Information)
                TextBox18.Text = "" 'Clear the textbox for BMP efficiency'
            End If
        End If
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged 'BMP efficiency textbox'
        TextBox17.ForeColor = Color.Black 'Change the font color to black when a valid entry is present in the textbox'

        If Not String.IsNullOrEmpty(TextBox17.Text) Then 'Check that BMP efficiency input is a number'
            If Not IsNumeric(TextBox17.Text) Then
                MsgBox("Please enter numbers only.", MsgBoxStyle.Information)
                TextBox16.Text = "" 'Clear the textbox for Runoff output'
            End If
        End If

        ' Non-numeric text leaves BMPefficiency_Input unchanged, so it keeps the last numeric
        ' entry.
        If IsNumeric(TextBox17.Text) Then 'Check if BMP efficiency entry is within the allowable range (0 - 100%)'
            ' An out-of-range value is still stored; Button2_Click checks it again before calling
            ' Calc.
            BMPefficiency_Input = CDbl(TextBox17.Text)

            If BMPefficiency_Input < 0 Or BMPefficiency_Input > 100 Then
                MsgBox("Please enter a number between 0 and 100", MsgBoxStyle.Information)
                TextBox16.Text = "" 'Clear the textbox for Runoff output'
            End If
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ListBox1.SelectedIndex = 0 'Set the selected value to the watershed land use to URB on startup of the clear button'
        ' The pollutant default is the second list entry, index 1, while the other lists use index
        ' 0.
        ListBox2.SelectedIndex = 1 'Set the selected value to the Pollutant to FC on startup of the clear button'
        ListBox3.SelectedIndex = 0 'Set the selected value to the BMP to Infiltration Basin on startup of the clear button'
        ListBox4.SelectedIndex = 0 'Set the selected value to the Infiltration class to Well Drained on startup of the clear button'
        ListBox5.SelectedIndex = 0 'Set the selected value to the Infiltration class to No Filter on startup of the clear button'
        ' Assigning Text raises TextChanged when the text changes, which turns the font black and
        ' stores 0 in BMPefficiency_Input, so the silver color must be set after this line to
        ' stick.
        TextBox17.Text = 0 'Set the BMP textbox value to 0 on startup of the clear button'
        TextBox17.ForeColor = Color.Silver 'Set the BMP textbox font color to silver variable on startup of the clear buttone'
        ' Same order as above: this raises TextChanged, which sets Runoff_Input to 0 and the color
        ' to black, and the silver color is applied afterwards.
        TextBox15.Text = 0 'Set the BMP textbox value to 0 on startup of the clear button'
        TextBox15.ForeColor = Color.Silver 'Set the BMP textbox font color to silver on startup of the clear button'
        TextBox16.Text = "" 'Set the Runoff textbox to no value on startup of the clear button'
        TextBox18.Text = "" 'Set the BMP Efficiency textbox to no value on startup of the clear button'
        TextBox5.Text = "" 'Set the Pervious/porous surface volume reduction(1) to no value on startup of the clear button'
        TextBox19.Text = "" 'Set the Pervious/porous surface volume reduction(2) to no value on startup of the clear button'
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close() 'Close form when the exit button is clicked in form'
    End Sub 'End of form exit code'

    Private Sub RichTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged

    End Sub
End Class
