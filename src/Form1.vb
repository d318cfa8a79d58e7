' Turns list-box selections into integer codes stored in the public fields LandUse, Pollutant,
' BMP, Infiltration and FilterCourse, where other code can read them. The Load handler sets a
' starting index on each list. Changing a SelectedIndex raises SelectedIndexChanged, so every
' field is filled while the form loads. Each handler copies the selected index into its field. The
' BMP handler also shows or hides six text boxes and greys ListBox3 and ListBox5 to match the
' chosen BMP. The handlers share state only through these fields and never call one another.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RegionItestDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox5 As System.Windows.Forms.ListBox
    Friend WithEvents RichTextBox2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RichTextBox3 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' These codes stay at the Integer default of 0 until a handler runs. After Load they are
    ''' LandUse 0, Pollutant 1, BMP 0, Infiltration 0 and FilterCourse 0.
    ''' </summary>
    Public LandUse, Pollutant, BMP, Infiltration, FilterCourse As Integer
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ListBox1.SelectedIndex = 0
        ' Starting ListBox2 at 1 rather than 0 keeps its handler from showing the "Currently not
        ' available" message box while the form loads.
        ListBox2.SelectedIndex = 1
        ListBox3.SelectedIndex = 0
        ListBox4.SelectedIndex = 0
        ListBox5.SelectedIndex = 0
        ' TextBox17 and TextBox15 open with "0" in silver, the same greyed colour the BMP handler
        ' uses for inactive lists.
        TextBox17.Text = "0"
        TextBox17.ForeColor = Color.Silver

        TextBox15.Text = "0"
        TextBox15.ForeColor = Color.Silver

        TextBox16.Text = ""
        TextBox18.Text = ""

    End Sub
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' LandUse takes the index directly for 0 to 4. Any other index, such as -1 after the
        ' selection is cleared or 5 if more items exist, leaves the previous value in place. For
        ' example, selecting index 3 gives LandUse = 3.
        If ListBox1.SelectedIndex = 0 Then
            LandUse = 0
        ElseIf ListBox1.SelectedIndex = 1 Then
            LandUse = 1
        ElseIf ListBox1.SelectedIndex = 2 Then
            LandUse = 2
        ElseIf ListBox1.SelectedIndex = 3 Then
            LandUse = 3
        ElseIf ListBox1.SelectedIndex = 4 Then
            LandUse = 4
        End If
    End Sub
    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged
        ' BMP takes the index for 0 to 6. Any other index keeps the old BMP, and the visibility
        ' logic below then reruns on that old value.
        If ListBox4.SelectedIndex = 0 Then
            BMP = 0
        ElseIf ListBox4.SelectedIndex = 1 Then
            BMP = 1
        ElseIf ListBox4.SelectedIndex = 2 Then
            BMP = 2
        ElseIf ListBox4.SelectedIndex = 3 Then
            BMP = 3
        ElseIf ListBox4.SelectedIndex = 4 Then
            BMP = 4
        ElseIf ListBox4.SelectedIndex = 5 Then
            BMP = 5
        ElseIf ListBox4.SelectedIndex = 6 Then
            BMP = 6
        End If

        ' When BMP is 4 or 5, ListBox3 turns black and the six text boxes appear. For any other
        ' BMP they are hidden and ListBox3 is greyed. Only colour changes, so ListBox3 stays
        ' selectable and Infiltration keeps updating either way.
        If BMP = 4 Or BMP = 5 Then
            ListBox3.ForeColor = Color.Black
            TextBox5.Visible = True
            TextBox19.Visible = True
            TextBox20.Visible = True
            TextBox21.Visible = True
            TextBox22.Visible = True
            TextBox23.Visible = True

        Else
            ListBox3.ForeColor = Color.Silver
            TextBox5.Visible = False
            TextBox19.Visible = False
            TextBox20.Visible = False
            TextBox21.Visible = False
            TextBox22.Visible = False
            TextBox23.Visible = False
        End If

        ' ListBox5 is drawn in black only when BMP is 6. Like ListBox3, it is greyed rather than
        ' disabled, so FilterCourse still changes when the list is clicked.
        If BMP = 6 Then
            ListBox5.ForeColor = Color.Black
        Else
            ListBox5.ForeColor = Color.Silver

        End If

    End Sub
    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        ' Choosing index 0 shows the message box every time, yet Pollutant is still set to 0, so
        ' the selection is kept rather than refused.
        If ListBox2.SelectedIndex = 0 Then
            MsgBox("Currently not available")
            Pollutant = 0
        ElseIf ListBox2.SelectedIndex = 1 Then
            Pollutant = 1
        ElseIf ListBox2.SelectedIndex = 2 Then
            Pollutant = 2
        ElseIf ListBox2.SelectedIndex = 3 Then
            Pollutant = 3

        End If
    End Sub

    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged
        ' Infiltration mirrors indexes 0 to 5. Any other index leaves the last value unchanged.
        If ListBox3.SelectedIndex = 0 Then
            Infiltration = 0
        ElseIf ListBox3.SelectedIndex = 1 Then
            Infiltration = 1
        ElseIf ListBox3.SelectedIndex = 2 Then
            Infiltration = 2
        ElseIf ListBox3.SelectedIndex = 3 Then
            Infiltration = 3
        ElseIf ListBox3.SelectedIndex = 4 Then
            Infiltration = 4
        ElseIf ListBox3.SelectedIndex = 5 Then
            Infiltration = 5

        End If

    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged
        ' FilterCourse mirrors indexes 0 to 3. Any other index leaves the last value unchanged.
        If ListBox5.SelectedIndex = 0 Then
            FilterCourse = 0
        ElseIf ListBox5.SelectedIndex = 1 Then
            FilterCourse = 1
        ElseIf ListBox5.SelectedIndex = 2 Then
            FilterCourse = 2
        ElseIf ListBox5.SelectedIndex = 3 Then
            FilterCourse = 3

        End If
    End Sub


End Class
