' Turns a bmp code, a land use and a pollutant choice into removal percentages on a Windows Forms
' form. Calc first copies an eight-point percentage curve out of tables whose points line up with
' a fixed runoff grid from 0.1 to 2.0; for bmp 4 and 5 it also copies a volume-reduction curve
' picked by infiltration. It then interpolates both ways: runoff_input to a rounded percentage,
' and BMPefficiency_input back to a runoff value. bmp 6 skips the curves and sets one percentage
' from filtercourse. Results go to output variables that outlive the call, and pollutant 0 also
' greys two text boxes and shows a message.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is returned. Results are written to BMPefficiency_Output, Runoff_Output,
    ''' VolumeReduction_Output1 and VolumeReduction_Output2, none of which is a local, so a value a
    ''' call leaves unassigned keeps whatever an earlier call stored. bmp 0 to 6, landuse 0 to 4 and
    ''' pollutant 0 to 3 select tables. infiltration (0 to 5) is read only when bmp is 4 or 5, and
    ''' filtercourse (0 to 3) only when bmp is 6. For any bmp other than 6, both the forward lookup
    ''' on runoff_input and the reverse lookup on BMPefficiency_input run in the same call.
    ''' </summary>
    Private Sub Calc(ByVal landuse As Integer, ByVal bmp As Integer, ByVal pollutant As Integer, ByVal runoff_input As Double, ByVal BMPefficiency_input As Double, ByVal infiltration As Integer, ByVal filtercourse As Integer)
        'This subroutine calculates the percent removal or release rates for the BMP PET, given the land use, BMP character and code have already
        'been selected.
        Dim RunOffData As Double()
        ' RunoffArray is Decimal while the two percentage arrays are Double. In the formulas
        ' below, a Double minus a Decimal is computed in Double, a Decimal minus a Decimal stays
        ' Decimal, and dividing a Double by that Decimal gives a Double. So every interpolated
        ' result is a Double before Math.Round sees it. Comparisons such as runoff_input <
        ' RunoffArray(0) also convert the Decimal to Double, so an input of exactly 0.1 compares
        ' equal to the first grid point rather than below it.
        Dim RunoffArray As Decimal()
        ' Filled only in the bmp 4 and bmp 5 branches, and there chosen by infiltration alone, not
        ' by land use or pollutant. Every read of it below sits inside an If bmp = 4 Or bmp = 5
        ' test, so for the other codes its all-zero contents are never used.
        Dim VolumeReductionArray As Double()

        ' New Double(7) creates eight elements, indices 0 to 7, and .NET sets them all to zero.
        ' That default is what the interpolation sees whenever no table branch matches: pollutant
        ' 0, bmp 6, or any out-of-range code. Because the arrays are created afresh on each call,
        ' no curve from a previous call can carry over into this one.
        RunOffData = New Double(7) {}
        ' RunoffArray is the shared x-axis. Its eight values pair index by index with RunOffData
        ' and with VolumeReductionArray, so all three arrays must keep the same length and order
        ' for the segment formulas to line up.
        RunoffArray = New Decimal(7) {}
        ' Same length as RunoffArray so that volume point i belongs to runoff RunoffArray(i). The
        ' volume formulas index the arrays in lockstep with the percentage formulas.
        VolumeReductionArray = New Double(7) {}

        ' The grid is uneven: one step of 0.1, four steps of 0.2, then two of 0.5. It must stay
        ' strictly increasing, because every forward formula divides by the gap between
        ' neighbouring grid points and the branch tests assume ascending order. The tables below
        ' hold only y-values, so changing a number here moves the x-position of every table point
        ' at that index.
        RunoffArray(0) = 0.1 : RunoffArray(1) = 0.2 : RunoffArray(2) = 0.4 : RunoffArray(3) = 0.6 : RunoffArray(4) = 0.8 : RunoffArray(5) = 1.0 : RunoffArray(6) = 1.5 : RunoffArray(7) = 2.0

        ' Dispatch on bmp. Codes 0 to 3 each have one eight-point table per land use and
        ' pollutant. Codes 4 and 5 add a nested choice on infiltration plus a volume curve. Code 6
        ' writes a single percentage and builds no curve. Each table entry i is read as the
        ' removal at RunoffArray(i). The reverse lookup treats each table as never decreasing; a
        ' table that dipped could match two segments, and the first one in order would win.
        If bmp = 0 Then
            ' Land use 0 to 4. Inside each, pollutant 0 shows the no-data warning and pollutants 1
            ' to 3 fill RunOffData. Any other pollutant code fills nothing and leaves the curve at
            ' zero with no message.
            If landuse = 0 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    ' Assigning the Integer 0 to Text relies on implicit conversion to the string
                    ' "0", which compiles only with Option Strict Off. The Silver foreground greys
                    ' both boxes. This path writes no output variable directly; what they end up
                    ' holding comes from the interpolation that runs on the all-zero curve after
                    ' the message box closes.
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    ' MsgBox is modal, so the rest of Calc waits until the user closes it, and
                    ' then the forward step still runs. With RunOffData all zero, any runoff_input
                    ' up to 2.0 interpolates to 0. In the reverse step, a positive
                    ' BMPefficiency_input skips every segment test, because each (a, b] interval
                    ' is empty when a and b are both 0. It lands on the greater-than-last-point
                    ' branch, which shows the over-2-inches message as a second dialog.
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' Forward example for this curve: runoff_input 0.3 falls in the 0.2 to 0.4
                    ' segment, so BMPefficiency_Output = 33 + (53 - 33) * (0.3 - 0.2) / (0.4 -
                    ' 0.2) = 33 + 10 = 43. Reverse example: BMPefficiency_input 60 lies in (53,
                    ' 64], giving Runoff_Output = 0.4 + 0.2 * (60 - 53) / (64 - 53), about 0.527.
                    ' The reverse result is left unrounded, unlike the percentages.
                    RunOffData(0) = 19
                    RunOffData(1) = 33
                    RunOffData(2) = 53
                    RunOffData(3) = 64
                    RunOffData(4) = 71
                    RunOffData(5) = 76
                    RunOffData(6) = 84
                    RunOffData(7) = 89
                ElseIf pollutant = 2 Then
                    ' The last two points are both 100, so a reverse lookup never reaches the
                    ' final segment for this curve. A target of 99 falls in (98, 99] and gives 0.8
                    ' + 0.2 * 1 / 1 = 1.0. A target of 100 falls in (99, 100] and gives 1.0 + 0.5
                    ' * 1 / 1 = 1.5, the smallest grid runoff that reaches 100. Any target above
                    ' 100 reaches the over-2-inches message.
                    RunOffData(0) = 44
                    RunOffData(1) = 69
                    RunOffData(2) = 91
                    RunOffData(3) = 97
                    RunOffData(4) = 98
                    RunOffData(5) = 99
                    RunOffData(6) = 100
                    RunOffData(7) = 100
                ElseIf pollutant = 3 Then
                    ' Below the first grid point the forward step scales straight from the origin:
                    ' runoff_input 0.05 gives 0.05 / 0.1 * 68 = 34. The reverse step mirrors this.
                    ' A target of 34 is at or below 68, so Runoff_Output = 34 / 68 * 0.1 = 0.05,
                    ' and the two directions agree on this part of the curve.
                    RunOffData(0) = 68
                    RunOffData(1) = 88
                    RunOffData(2) = 95
                    RunOffData(3) = 96
                    RunOffData(4) = 96
                    RunOffData(5) = 97
                    RunOffData(6) = 98
                    RunOffData(7) = 99
                End If
            ElseIf landuse = 1 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' For this pollutant, land use 1 differs from land use 0 only in the first two
                    ' points (20 and 34 against 19 and 33). Any runoff_input of 0.4 or more uses
                    ' only later points, so it gives the same forward result under both land uses,
                    ' while 0.3 gives 43.5 here against 43 above.
                    RunOffData(0) = 20
                    RunOffData(1) = 34
                    RunOffData(2) = 53
                    RunOffData(3) = 64
                    RunOffData(4) = 71
                    RunOffData(5) = 76
                    RunOffData(6) = 84
                    RunOffData(7) = 89
                ElseIf pollutant = 2 Then
                    ' Reverse example: a target of 95 lies in (91, 97], the 0.4 to 0.6 segment, so
                    ' Runoff_Output = 0.4 + 0.2 * (95 - 91) / (97 - 91), about 0.533. Forward, a
                    ' runoff of 1.5 or more returns 100, so any target of 100 or less has a
                    ' reverse answer here.
                    RunOffData(0) = 45
                    RunOffData(1) = 70
                    RunOffData(2) = 91
                    RunOffData(3) = 97
                    RunOffData(4) = 98
                    RunOffData(5) = 99
                    RunOffData(6) = 100
                    RunOffData(7) = 100
                ElseIf pollutant = 3 Then
                    ' Three equal points of 96 at indices 3 to 5 form a flat step. A target of 96
                    ' is caught by (94, 96] and gives 0.6, the first runoff that reaches it. A
                    ' target of 97 skips the two empty (96, 96] tests and falls in (96, 98],
                    ' giving 1.0 + 0.5 * 1 / 2 = 1.25. So reverse answers jump from 0.6 to above
                    ' 1.0 across the flat part. Forward, every runoff from 0.6 to 1.0 returns 96.
                    RunOffData(0) = 46
                    RunOffData(1) = 72
                    RunOffData(2) = 94
                    RunOffData(3) = 96
                    RunOffData(4) = 96
                    RunOffData(5) = 96
                    RunOffData(6) = 98
                    RunOffData(7) = 99
                End If
            ElseIf landuse = 2 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' Reverse example for a target under the first point: 10 is at or below 19, so
                    ' Runoff_Output = 10 / 19 * 0.1, about 0.053. The RunOffData(0) <> 0 guard
                    ' passes here; it only blocks the division when the whole curve is zero.
                    RunOffData(0) = 19
                    RunOffData(1) = 34
                    RunOffData(2) = 53
                    RunOffData(3) = 64
                    RunOffData(4) = 71
                    RunOffData(5) = 76
                    RunOffData(6) = 84
                    RunOffData(7) = 89
                ElseIf pollutant = 2 Then
                    ' Forward example: runoff_input 0.7 is in the 0.6 to 0.8 segment, so 97 + (99
                    ' - 97) * 0.1 / 0.2 = 98. From 0.8 to 1.0 the curve is flat at 99, so any
                    ' input in that range returns 99.
                    RunOffData(0) = 46
                    RunOffData(1) = 70
                    RunOffData(2) = 92
                    RunOffData(3) = 97
                    RunOffData(4) = 99
                    RunOffData(5) = 99
                    RunOffData(6) = 100
                    RunOffData(7) = 100
                ElseIf pollutant = 3 Then
                    ' Forward example near the bottom: runoff_input 0.15 sits halfway along the
                    ' 0.1 to 0.2 segment, giving 53 + (79 - 53) * 0.05 / 0.1 = 66. The steep first
                    ' segment means small input changes there move the result most.
                    RunOffData(0) = 53
                    RunOffData(1) = 79
                    RunOffData(2) = 95
                    RunOffData(3) = 96
                    RunOffData(4) = 96
                    RunOffData(5) = 97
                    RunOffData(6) = 98
                    RunOffData(7) = 99
                End If
            ElseIf landuse = 3 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' This curve tops out at 86 at runoff 2.0. Any BMPefficiency_input above 86
                    ' therefore matches none of the segment tests and shows the over-2-inches
                    ' message, leaving Runoff_Output at its previous value.
                    RunOffData(0) = 21
                    RunOffData(1) = 35
                    RunOffData(2) = 52
                    RunOffData(3) = 62
                    RunOffData(4) = 68
                    RunOffData(5) = 73
                    RunOffData(6) = 81
                    RunOffData(7) = 86
                ElseIf pollutant = 2 Then
                    ' Equal points of 99 at indices 5 and 6. A target of 99 is caught by (98, 99]
                    ' and returns 1.0. A target of 100 skips the empty (99, 99] test and falls in
                    ' (99, 100], the last segment, returning 1.5 + 0.5 * 1 / 1 = 2.0.
                    RunOffData(0) = 52
                    RunOffData(1) = 73
                    RunOffData(2) = 91
                    RunOffData(3) = 96
                    RunOffData(4) = 98
                    RunOffData(5) = 99
                    RunOffData(6) = 99
                    RunOffData(7) = 100
                ElseIf pollutant = 3 Then
                    ' The last two points are both 97. Forward, any runoff from 1.5 to 2.0 returns
                    ' 97. Reverse, a target of 97 is caught by (93, 97] and returns 1.5, so the
                    ' 1.5 to 2.0 segment is never produced by the reverse step for this curve.
                    RunOffData(0) = 17
                    RunOffData(1) = 33
                    RunOffData(2) = 59
                    RunOffData(3) = 76
                    RunOffData(4) = 88
                    RunOffData(5) = 93
                    RunOffData(6) = 97
                    RunOffData(7) = 97
                End If
            ElseIf landuse = 4 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' An input exactly on a grid point returns that point's value. runoff_input
                    ' 0.1 fails the below-first-point test, enters the first segment with an
                    ' offset of zero, and gives 20. Likewise 2.0 enters the last, closed segment
                    ' and gives 88.
                    RunOffData(0) = 20
                    RunOffData(1) = 34
                    RunOffData(2) = 53
                    RunOffData(3) = 63
                    RunOffData(4) = 70
                    RunOffData(5) = 75
                    RunOffData(6) = 83
                    RunOffData(7) = 88
                ElseIf pollutant = 2 Then
                    ' Reverse example inside a segment: a target of 98.5 skips (94, 98] and falls
                    ' in (98, 99], so Runoff_Output = 0.6 + 0.2 * 0.5 / 1 = 0.7. Forward, 0.7
                    ' returns round(98.5), which rounds to the even 98, not back to 98.5.
                    RunOffData(0) = 54
                    RunOffData(1) = 78
                    RunOffData(2) = 94
                    RunOffData(3) = 98
                    RunOffData(4) = 99
                    RunOffData(5) = 99
                    RunOffData(6) = 100
                    RunOffData(7) = 100
                ElseIf pollutant = 3 Then
                    ' Last two points equal at 97. Forward, 1.5 through 2.0 return 97. A reverse
                    ' target of 97 is caught by (95, 97] on the 1.0 to 1.5 segment and returns
                    ' 1.5.
                    RunOffData(0) = 23
                    RunOffData(1) = 41
                    RunOffData(2) = 68
                    RunOffData(3) = 83
                    RunOffData(4) = 92
                    RunOffData(5) = 95
                    RunOffData(6) = 97
                    RunOffData(7) = 97
                End If
            End If

        ElseIf bmp = 1 Then     'This section of code is repeated for each BMP type by replacing the If bmp = number with appropriate number and
            'Landuse type
            If landuse = 0 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' For bmp 1, pollutant 1 uses this same curve under every land use (3, 6, 8,
                    ' 9, 11, 12, 13, 14), so land use has no effect on that pollutant here. The
                    ' curve tops out at 14. Any BMPefficiency_input above 14 shows the
                    ' over-2-inches message.
                    RunOffData(0) = 3
                    RunOffData(1) = 6
                    RunOffData(2) = 8
                    RunOffData(3) = 9
                    RunOffData(4) = 11
                    RunOffData(5) = 12
                    RunOffData(6) = 13
                    RunOffData(7) = 14
                ElseIf pollutant = 2 Then
                    ' Rounding example: runoff_input 1.25 sits halfway along the 1.0 to 1.5
                    ' segment, giving 46 + (47 - 46) * 0.25 / 0.5 = 46.5. Math.Round with no
                    ' rounding mode rounds halves to the even neighbour, so BMPefficiency_Output
                    ' becomes 46, not 47. Elsewhere a midpoint can land just off .5 through
                    ' floating-point error, so half-way results are not reliably rounded either
                    ' way.
                    RunOffData(0) = 18
                    RunOffData(1) = 31
                    RunOffData(2) = 38
                    RunOffData(3) = 40
                    RunOffData(4) = 44
                    RunOffData(5) = 46
                    RunOffData(6) = 47
                    RunOffData(7) = 49
                ElseIf pollutant = 3 Then
                    ' Companion to the rounding note above: runoff_input 1.25 on this curve gives
                    ' 73 + 1 * 0.25 / 0.5 = 73.5, which rounds to the even 74. Between 0.2 and 1.5
                    ' the points rise only from 67 to 74, so the forward result changes little
                    ' over that range.
                    RunOffData(0) = 53
                    RunOffData(1) = 67
                    RunOffData(2) = 68
                    RunOffData(3) = 69
                    RunOffData(4) = 72
                    RunOffData(5) = 73
                    RunOffData(6) = 74
                    RunOffData(7) = 76
                End If
            ElseIf landuse = 1 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 3
                    RunOffData(1) = 6
                    RunOffData(2) = 8
                    RunOffData(3) = 9
                    RunOffData(4) = 11
                    RunOffData(5) = 12
                    RunOffData(6) = 13
                    RunOffData(7) = 14
                ElseIf pollutant = 2 Then
                    ' For this pollutant, land use 1 repeats land use 0 exactly, while land use 2
                    ' differs only in its third point (37 instead of 38). Forward results for
                    ' those two land uses match outside the 0.2 to 0.6 runoff range.
                    RunOffData(0) = 18
                    RunOffData(1) = 31
                    RunOffData(2) = 38
                    RunOffData(3) = 40
                    RunOffData(4) = 44
                    RunOffData(5) = 46
                    RunOffData(6) = 47
                    RunOffData(7) = 49
                ElseIf pollutant = 3 Then
                    ' Equal points of 76 at indices 5 and 6. A target of 76 is caught by (75, 76]
                    ' and returns 1.0. A target of 77 falls in (76, 77], the last segment, and
                    ' returns 2.0. So targets between 76 and 77 map to runoff between 1.5 and 2.0.
                    RunOffData(0) = 44
                    RunOffData(1) = 62
                    RunOffData(2) = 70
                    RunOffData(3) = 71
                    RunOffData(4) = 75
                    RunOffData(5) = 76
                    RunOffData(6) = 76
                    RunOffData(7) = 77
                End If
            ElseIf landuse = 2 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 3
                    RunOffData(1) = 6
                    RunOffData(2) = 8
                    RunOffData(3) = 9
                    RunOffData(4) = 11
                    RunOffData(5) = 12
                    RunOffData(6) = 13
                    RunOffData(7) = 14
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 18
                    RunOffData(1) = 31
                    RunOffData(2) = 37
                    RunOffData(3) = 40
                    RunOffData(4) = 44
                    RunOffData(5) = 46
                    RunOffData(6) = 47
                    RunOffData(7) = 49
                ElseIf pollutant = 3 Then
                    ' Equal points of 70 at indices 2 and 3. A target of 70 is caught by (65, 70]
                    ' and returns 0.4. A target of 72 skips the empty (70, 70] test and falls in
                    ' (70, 74], returning 0.6 + 0.2 * 2 / 4 = 0.7. Forward, runoff from 0.4 to 0.6
                    ' returns 70.
                    RunOffData(0) = 47
                    RunOffData(1) = 65
                    RunOffData(2) = 70
                    RunOffData(3) = 70
                    RunOffData(4) = 74
                    RunOffData(5) = 75
                    RunOffData(6) = 76
                    RunOffData(7) = 77
                End If
            ElseIf landuse = 3 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 3
                    RunOffData(1) = 6
                    RunOffData(2) = 8
                    RunOffData(3) = 9
                    RunOffData(4) = 11
                    RunOffData(5) = 12
                    RunOffData(6) = 13
                    RunOffData(7) = 14
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 20
                    RunOffData(1) = 31
                    RunOffData(2) = 37
                    RunOffData(3) = 39
                    RunOffData(4) = 43
                    RunOffData(5) = 45
                    RunOffData(6) = 47
                    RunOffData(7) = 48
                ElseIf pollutant = 3 Then
                    ' Forward example at a grid point: runoff_input 0.6 is not below 0.6, so it
                    ' enters the 0.6 to 0.8 segment with a zero offset and returns 69. Reverse
                    ' example: a target of 80 lies in (78, 81], so Runoff_Output = 1.0 + 0.5 * 2 /
                    ' 3, about 1.333.
                    RunOffData(0) = 22
                    RunOffData(1) = 39
                    RunOffData(2) = 59
                    RunOffData(3) = 69
                    RunOffData(4) = 75
                    RunOffData(5) = 78
                    RunOffData(6) = 81
                    RunOffData(7) = 82
                End If
            ElseIf landuse = 4 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 3
                    RunOffData(1) = 6
                    RunOffData(2) = 8
                    RunOffData(3) = 9
                    RunOffData(4) = 11
                    RunOffData(5) = 12
                    RunOffData(6) = 13
                    RunOffData(7) = 14
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 20
                    RunOffData(1) = 32
                    RunOffData(2) = 37
                    RunOffData(3) = 39
                    RunOffData(4) = 43
                    RunOffData(5) = 45
                    RunOffData(6) = 46
                    RunOffData(7) = 48
                ElseIf pollutant = 3 Then
                    ' The upper points rise by only 1 per step (79, 80, 81). A reverse target of
                    ' 80.5 lies in (80, 81] and returns 1.5 + 0.5 * 0.5 / 1 = 1.75, so half a
                    ' percent of removal spans a quarter of the runoff range there.
                    RunOffData(0) = 27
                    RunOffData(1) = 45
                    RunOffData(2) = 62
                    RunOffData(3) = 71
                    RunOffData(4) = 76
                    RunOffData(5) = 79
                    RunOffData(6) = 80
                    RunOffData(7) = 81
                End If
            End If
        ElseIf bmp = 2 Then
            ' The bmp 2 block follows the same land use and pollutant layout as bmp 0 and 1, and
            ' again fills only RunOffData.
            If landuse = 0 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' For bmp 2, pollutant 1 has this same curve under every land use. Forward
                    ' example: runoff_input 1.2 lies in the 1.0 to 1.5 segment, giving 21 + (29 -
                    ' 21) * 0.2 / 0.5 = 24.2, rounded to 24. The curve tops out at 36, so any
                    ' reverse target above 36 shows the over-2-inches message.
                    RunOffData(0) = 2
                    RunOffData(1) = 5
                    RunOffData(2) = 9
                    RunOffData(3) = 13
                    RunOffData(4) = 17
                    RunOffData(5) = 21
                    RunOffData(6) = 29
                    RunOffData(7) = 36
                ElseIf pollutant = 2 Then
                    ' Reverse example at a grid value: a target of 87 lies in (80, 87] and returns
                    ' 1.0 + 0.5 * 7 / 7 = 1.5. A target of exactly 80 is caught one segment
                    ' earlier by (76, 80] and returns 1.0, because each interval includes its
                    ' upper end.
                    RunOffData(0) = 29
                    RunOffData(1) = 44
                    RunOffData(2) = 61
                    RunOffData(3) = 70
                    RunOffData(4) = 76
                    RunOffData(5) = 80
                    RunOffData(6) = 87
                    RunOffData(7) = 90
                ElseIf pollutant = 3 Then
                    ' Forward example below the grid: runoff_input 0.08 gives 0.08 / 0.1 * 62 =
                    ' 49.6, rounded to 50. The proportional rule makes the result drop to 0 at
                    ' zero runoff even though the first point is 62.
                    RunOffData(0) = 62
                    RunOffData(1) = 75
                    RunOffData(2) = 86
                    RunOffData(3) = 91
                    RunOffData(4) = 94
                    RunOffData(5) = 95
                    RunOffData(6) = 97
                    RunOffData(7) = 99
                End If
            ElseIf landuse = 1 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 2
                    RunOffData(1) = 5
                    RunOffData(2) = 9
                    RunOffData(3) = 13
                    RunOffData(4) = 17
                    RunOffData(5) = 21
                    RunOffData(6) = 29
                    RunOffData(7) = 36
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 30
                    RunOffData(1) = 44
                    RunOffData(2) = 61
                    RunOffData(3) = 70
                    RunOffData(4) = 76
                    RunOffData(5) = 80
                    RunOffData(6) = 87
                    RunOffData(7) = 90
                ElseIf pollutant = 3 Then
                    ' Reverse example: a target of 88 lies in (86, 90], so Runoff_Output = 0.6 +
                    ' 0.2 * 2 / 4 = 0.7. Forward, 0.7 returns 86 + 4 * 0.1 / 0.2 = 88, so the two
                    ' directions agree inside a segment.
                    RunOffData(0) = 50
                    RunOffData(1) = 65
                    RunOffData(2) = 80
                    RunOffData(3) = 86
                    RunOffData(4) = 90
                    RunOffData(5) = 92
                    RunOffData(6) = 96
                    RunOffData(7) = 97
                End If
            ElseIf landuse = 2 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 2
                    RunOffData(1) = 5
                    RunOffData(2) = 9
                    RunOffData(3) = 13
                    RunOffData(4) = 17
                    RunOffData(5) = 21
                    RunOffData(6) = 29
                    RunOffData(7) = 36
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 30
                    RunOffData(1) = 45
                    RunOffData(2) = 62
                    RunOffData(3) = 71
                    RunOffData(4) = 77
                    RunOffData(5) = 81
                    RunOffData(6) = 87
                    RunOffData(7) = 91
                ElseIf pollutant = 3 Then
                    RunOffData(0) = 54
                    RunOffData(1) = 69
                    RunOffData(2) = 82
                    RunOffData(3) = 88
                    RunOffData(4) = 91
                    RunOffData(5) = 93
                    RunOffData(6) = 96
                    RunOffData(7) = 98
                End If
            ElseIf landuse = 3 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 2
                    RunOffData(1) = 5
                    RunOffData(2) = 9
                    RunOffData(3) = 13
                    RunOffData(4) = 17
                    RunOffData(5) = 21
                    RunOffData(6) = 29
                    RunOffData(7) = 36
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 34
                    RunOffData(1) = 48
                    RunOffData(2) = 64
                    RunOffData(3) = 73
                    RunOffData(4) = 78
                    RunOffData(5) = 82
                    RunOffData(6) = 88
                    RunOffData(7) = 91
                ElseIf pollutant = 3 Then
                    ' Forward example in the last segment: runoff_input 1.75 gives 89 + (93 - 89)
                    ' * 0.25 / 0.5 = 91. The final segment is the only one whose upper end, 2.0,
                    ' is itself included in the forward test.
                    RunOffData(0) = 27
                    RunOffData(1) = 41
                    RunOffData(2) = 60
                    RunOffData(3) = 71
                    RunOffData(4) = 78
                    RunOffData(5) = 82
                    RunOffData(6) = 89
                    RunOffData(7) = 93
                End If
            ElseIf landuse = 4 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 2
                    RunOffData(1) = 5
                    RunOffData(2) = 9
                    RunOffData(3) = 13
                    RunOffData(4) = 17
                    RunOffData(5) = 21
                    RunOffData(6) = 29
                    RunOffData(7) = 36
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 34
                    RunOffData(1) = 49
                    RunOffData(2) = 65
                    RunOffData(3) = 74
                    RunOffData(4) = 79
                    RunOffData(5) = 83
                    RunOffData(6) = 89
                    RunOffData(7) = 92
                ElseIf pollutant = 3 Then
                    ' Reverse example: a target of 50 lies in (48, 66], so Runoff_Output = 0.2 +
                    ' 0.2 * 2 / 18, about 0.222. The reverse step returns unrounded runoff values
                    ' like this one, while the forward step rounds percentages to whole numbers.
                    RunOffData(0) = 32
                    RunOffData(1) = 48
                    RunOffData(2) = 66
                    RunOffData(3) = 75
                    RunOffData(4) = 81
                    RunOffData(5) = 85
                    RunOffData(6) = 91
                    RunOffData(7) = 94
                End If
            End If
        ElseIf bmp = 3 Then
            ' The bmp 3 block again fills only RunOffData. Its pollutant 1 curves level off in the
            ' mid 60s, so high targets for that pollutant end in the over-2-inches message.
            If landuse = 0 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    ' Forward example: runoff_input 1.6 gives 65 + (66 - 65) * 0.1 / 0.5 = 65.2,
                    ' rounded to 65. Reverse example: a target of 66 lies in (65, 66], the last
                    ' segment, and returns 2.0. Any target above 66 shows the over-2-inches
                    ' message.
                    RunOffData(0) = 19
                    RunOffData(1) = 26
                    RunOffData(2) = 41
                    RunOffData(3) = 51
                    RunOffData(4) = 57
                    RunOffData(5) = 61
                    RunOffData(6) = 65
                    RunOffData(7) = 66
                ElseIf pollutant = 2 Then
                    ' The last two points are both 99. A reverse target of 99 is caught by (97,
                    ' 99] on the 1.0 to 1.5 segment and returns 1.5. Forward, 1.5 through 2.0
                    ' return 99.
                    RunOffData(0) = 48
                    RunOffData(1) = 61
                    RunOffData(2) = 82
                    RunOffData(3) = 91
                    RunOffData(4) = 95
                    RunOffData(5) = 97
                    RunOffData(6) = 99
                    RunOffData(7) = 99
                ElseIf pollutant = 3 Then
                    ' Equal points of 90 at indices 4 and 5. A target of 90 is caught by (88, 90]
                    ' and returns 0.8. A target of 91 skips the empty (90, 90] test and falls in
                    ' (90, 91], returning 1.0 + 0.5 * 1 / 1 = 1.5.
                    RunOffData(0) = 57
                    RunOffData(1) = 68
                    RunOffData(2) = 83
                    RunOffData(3) = 88
                    RunOffData(4) = 90
                    RunOffData(5) = 90
                    RunOffData(6) = 91
                    RunOffData(7) = 92
                End If
            ElseIf landuse = 1 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 19
                    RunOffData(1) = 27
                    RunOffData(2) = 42
                    RunOffData(3) = 51
                    RunOffData(4) = 58
                    RunOffData(5) = 61
                    RunOffData(6) = 65
                    RunOffData(7) = 66
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 47
                    RunOffData(1) = 61
                    RunOffData(2) = 82
                    RunOffData(3) = 91
                    RunOffData(4) = 96
                    RunOffData(5) = 97
                    RunOffData(6) = 99
                    RunOffData(7) = 99
                ElseIf pollutant = 3 Then
                    ' Equal points of 90 at indices 5 and 6, one step later than in the land use 0
                    ' curve. A target of 90 now returns 1.0, the lower end of the flat step. A
                    ' target of 91 falls in (90, 91], the last segment, and returns 2.0.
                    RunOffData(0) = 40
                    RunOffData(1) = 54
                    RunOffData(2) = 74
                    RunOffData(3) = 84
                    RunOffData(4) = 88
                    RunOffData(5) = 90
                    RunOffData(6) = 90
                    RunOffData(7) = 91
                End If
            ElseIf landuse = 2 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 19
                    RunOffData(1) = 26
                    RunOffData(2) = 41
                    RunOffData(3) = 51
                    RunOffData(4) = 57
                    RunOffData(5) = 61
                    RunOffData(6) = 65
                    RunOffData(7) = 66
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 47
                    RunOffData(1) = 62
                    RunOffData(2) = 82
                    RunOffData(3) = 92
                    RunOffData(4) = 96
                    RunOffData(5) = 98
                    RunOffData(6) = 99
                    RunOffData(7) = 99
                ElseIf pollutant = 3 Then
                    RunOffData(0) = 46
                    RunOffData(1) = 59
                    RunOffData(2) = 78
                    RunOffData(3) = 86
                    RunOffData(4) = 89
                    RunOffData(5) = 90
                    RunOffData(6) = 91
                    RunOffData(7) = 91
                End If
            ElseIf landuse = 3 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 21
                    RunOffData(1) = 28
                    RunOffData(2) = 42
                    RunOffData(3) = 51
                    RunOffData(4) = 57
                    RunOffData(5) = 61
                    RunOffData(6) = 64
                    RunOffData(7) = 66
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 51
                    RunOffData(1) = 65
                    RunOffData(2) = 83
                    RunOffData(3) = 92
                    RunOffData(4) = 96
                    RunOffData(5) = 97
                    RunOffData(6) = 99
                    RunOffData(7) = 99
                ElseIf pollutant = 3 Then
                    ' A low-starting curve. Forward, runoff 0.05 gives 0.05 / 0.1 * 16 = 8.
                    ' Reverse, a target of 75 lies in (71, 78] and returns 0.8 + 0.2 * 4 / 7,
                    ' about 0.914.
                    RunOffData(0) = 16
                    RunOffData(1) = 26
                    RunOffData(2) = 46
                    RunOffData(3) = 61
                    RunOffData(4) = 71
                    RunOffData(5) = 78
                    RunOffData(6) = 87
                    RunOffData(7) = 90
                End If
            ElseIf landuse = 4 Then
                If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                    TextBox17.Text = 0
                    TextBox17.ForeColor = System.Drawing.Color.Silver
                    TextBox15.Text = 0
                    TextBox15.ForeColor = System.Drawing.Color.Silver
                    MsgBox("Currently there is no TN data")
                ElseIf pollutant = 1 Then
                    RunOffData(0) = 20
                    RunOffData(1) = 27
                    RunOffData(2) = 42
                    RunOffData(3) = 51
                    RunOffData(4) = 57
                    RunOffData(5) = 61
                    RunOffData(6) = 65
                    RunOffData(7) = 66
                ElseIf pollutant = 2 Then
                    RunOffData(0) = 53
                    RunOffData(1) = 68
                    RunOffData(2) = 86
                    RunOffData(3) = 94
                    RunOffData(4) = 97
                    RunOffData(5) = 98
                    RunOffData(6) = 99
                    RunOffData(7) = 99
                ElseIf pollutant = 3 Then
                    RunOffData(0) = 21
                    RunOffData(1) = 32
                    RunOffData(2) = 52
                    RunOffData(3) = 67
                    RunOffData(4) = 76
                    RunOffData(5) = 82
                    RunOffData(6) = 89
                    RunOffData(7) = 91
                End If
            End If
        ElseIf bmp = 4 Then
            ' For bmp 4 and 5, infiltration 0 to 5 picks the volume curve first. Land use and
            ' pollutant then pick RunOffData inside it. The volume curve is filled before the
            ' pollutant check, so it is set even for pollutant 0. There the percentage curve stays
            ' zero but the volume outputs are still computed from it below. An infiltration
            ' outside 0 to 5 leaves both curves zero.
            If infiltration = 0 Then
                ' Volume curve for bmp 4, infiltration 0. It sits on the same runoff grid as
                ' RunOffData and is interpolated with the same segment choice. Forward,
                ' runoff_input 1.2 gives 78 + (89 - 78) * 0.2 / 0.5 = 82.4, so
                ' VolumeReduction_Output1 is 82.
                VolumeReductionArray(0) = 13
                VolumeReductionArray(1) = 24
                VolumeReductionArray(2) = 44
                VolumeReductionArray(3) = 59
                VolumeReductionArray(4) = 70
                VolumeReductionArray(5) = 78
                VolumeReductionArray(6) = 89
                VolumeReductionArray(7) = 94
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        ' Forward example with both outputs: runoff_input 1.2 lies in the 1.0 to
                        ' 1.5 segment. BMPefficiency_Output = 92 + (97 - 92) * 0.2 / 0.5 = 94.
                        ' From the volume curve above, VolumeReduction_Output1 = 82. Both use the
                        ' same segment because both are chosen by the one runoff_input test.
                        RunOffData(0) = 35
                        RunOffData(1) = 51
                        RunOffData(2) = 71
                        RunOffData(3) = 82
                        RunOffData(4) = 88
                        RunOffData(5) = 92
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        ' Reverse example: a target of 100 lies in (99, 100] on the 0.8 to 1.0
                        ' segment, so Runoff_Output = 0.8 + 0.2 * 1 / 1 = 1.0.
                        ' VolumeReduction_Output2 is then read off the volume curve at that same
                        ' runoff, which is 78 exactly.
                        RunOffData(0) = 64
                        RunOffData(1) = 80
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' Reverse example with volume: a target of 90 lies in (86, 96], so
                        ' Runoff_Output = 0.2 + 0.2 * 4 / 10 = 0.28. VolumeReduction_Output2 = 24
                        ' + (44 - 24) * (0.28 - 0.2) / (0.4 - 0.2) = 32. The volume figure depends
                        ' on Runoff_Output, so it must be computed after it.
                        RunOffData(0) = 71
                        RunOffData(1) = 86
                        RunOffData(2) = 96
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        ' Here the message comes before the text box updates, the reverse of the
                        ' other branches. Because MsgBox is modal, the two boxes change only after
                        ' the user closes the dialog. The values written are the same either way.
                        MsgBox("Currently there is no TN data")
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 36
                        RunOffData(1) = 52
                        RunOffData(2) = 72
                        RunOffData(3) = 83
                        RunOffData(4) = 89
                        RunOffData(5) = 92
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 64
                        RunOffData(1) = 80
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' Equal points of 100 from index 6 on. A reverse target of 100 is caught
                        ' by (99, 100] on the 1.0 to 1.5 segment and returns 1.5. A target of 99
                        ' is caught by (98, 99] and returns 1.0.
                        RunOffData(0) = 58
                        RunOffData(1) = 74
                        RunOffData(2) = 91
                        RunOffData(3) = 96
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 35
                        RunOffData(1) = 52
                        RunOffData(2) = 72
                        RunOffData(3) = 82
                        RunOffData(4) = 88
                        RunOffData(5) = 92
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 65
                        RunOffData(1) = 81
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 63
                        RunOffData(1) = 78
                        RunOffData(2) = 93
                        RunOffData(3) = 97
                        RunOffData(4) = 99
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 37
                        RunOffData(1) = 52
                        RunOffData(2) = 71
                        RunOffData(3) = 82
                        RunOffData(4) = 88
                        RunOffData(5) = 91
                        RunOffData(6) = 96
                        RunOffData(7) = 98
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 68
                        RunOffData(1) = 82
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' Reverse example with volume: a target of 85 lies in (81, 88], so
                        ' Runoff_Output = 0.8 + 0.2 * 4 / 7, about 0.914. VolumeReduction_Output2
                        ' = 70 + (78 - 70) * 0.114 / 0.2, about 74.6, rounded to 75.
                        RunOffData(0) = 34
                        RunOffData(1) = 51
                        RunOffData(2) = 71
                        RunOffData(3) = 81
                        RunOffData(4) = 88
                        RunOffData(5) = 92
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 36
                        RunOffData(1) = 52
                        RunOffData(2) = 71
                        RunOffData(3) = 82
                        RunOffData(4) = 88
                        RunOffData(5) = 92
                        RunOffData(6) = 97
                        RunOffData(7) = 98
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 70
                        RunOffData(1) = 85
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 39
                        RunOffData(1) = 56
                        RunOffData(2) = 75
                        RunOffData(3) = 85
                        RunOffData(4) = 91
                        RunOffData(5) = 95
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 1 Then
                ' Volume curve for infiltration 1. At every index it is higher than the
                ' infiltration 0 curve, and the later curves keep rising: the first points run 13,
                ' 16, 20, 23, 28, 38 for infiltration 0 to 5. Forward, runoff 0.5 gives 50 + 15 *
                ' 0.1 / 0.2 = 57.5; floating-point error in 0.5 - 0.4 puts it just under the half,
                ' so it rounds to 57.
                VolumeReductionArray(0) = 16
                VolumeReductionArray(1) = 29
                VolumeReductionArray(2) = 50
                VolumeReductionArray(3) = 65
                VolumeReductionArray(4) = 75
                VolumeReductionArray(5) = 82
                VolumeReductionArray(6) = 91
                VolumeReductionArray(7) = 95
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 36
                        RunOffData(1) = 54
                        RunOffData(2) = 74
                        RunOffData(3) = 84
                        RunOffData(4) = 90
                        RunOffData(5) = 93
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 65
                        RunOffData(1) = 81
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 73
                        RunOffData(1) = 88
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        ' As in the infiltration 0 block, the message box here is shown before the
                        ' two text boxes are reset, so the reset waits until the dialog is closed.
                        MsgBox("Currently there is no TN data")
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 37
                        RunOffData(1) = 54
                        RunOffData(2) = 74
                        RunOffData(3) = 85
                        RunOffData(4) = 90
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 65
                        RunOffData(1) = 82
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 60
                        RunOffData(1) = 77
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 37
                        RunOffData(1) = 54
                        RunOffData(2) = 74
                        RunOffData(3) = 84
                        RunOffData(4) = 90
                        RunOffData(5) = 93
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 66
                        RunOffData(1) = 82
                        RunOffData(2) = 95
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 64
                        RunOffData(1) = 81
                        RunOffData(2) = 95
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 38
                        RunOffData(1) = 55
                        RunOffData(2) = 74
                        RunOffData(3) = 84
                        RunOffData(4) = 89
                        RunOffData(5) = 93
                        RunOffData(6) = 97
                        RunOffData(7) = 98
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 69
                        RunOffData(1) = 84
                        RunOffData(2) = 95
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 34
                        RunOffData(1) = 53
                        RunOffData(2) = 73
                        RunOffData(3) = 83
                        RunOffData(4) = 90
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 37
                        RunOffData(1) = 54
                        RunOffData(2) = 74
                        RunOffData(3) = 84
                        RunOffData(4) = 89
                        RunOffData(5) = 93
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 71
                        RunOffData(1) = 86
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 40
                        RunOffData(1) = 58
                        RunOffData(2) = 77
                        RunOffData(3) = 87
                        RunOffData(4) = 93
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 2 Then
                ' Volume curve for infiltration 2. Forward example: runoff_input 0.05 gives 0.05 /
                ' 0.1 * 20 = 10 for VolumeReduction_Output1. The proportional rule below 0.1
                ' applies to the volume curve in the same way as to the percentages.
                VolumeReductionArray(0) = 20
                VolumeReductionArray(1) = 34
                VolumeReductionArray(2) = 57
                VolumeReductionArray(3) = 71
                VolumeReductionArray(4) = 80
                VolumeReductionArray(5) = 86
                VolumeReductionArray(6) = 94
                VolumeReductionArray(7) = 96
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 38
                        RunOffData(1) = 56
                        RunOffData(2) = 77
                        RunOffData(3) = 87
                        RunOffData(4) = 92
                        RunOffData(5) = 95
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 65
                        RunOffData(1) = 83
                        RunOffData(2) = 95
                        RunOffData(3) = 99
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 75
                        RunOffData(1) = 90
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        MsgBox("Currently there is no TN data")
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 38
                        RunOffData(1) = 57
                        RunOffData(2) = 77
                        RunOffData(3) = 87
                        RunOffData(4) = 92
                        RunOffData(5) = 95
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 66
                        RunOffData(1) = 83
                        RunOffData(2) = 95
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 62
                        RunOffData(1) = 80
                        RunOffData(2) = 95
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 38
                        RunOffData(1) = 56
                        RunOffData(2) = 77
                        RunOffData(3) = 87
                        RunOffData(4) = 92
                        RunOffData(5) = 95
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 67
                        RunOffData(1) = 84
                        RunOffData(2) = 95
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 66
                        RunOffData(1) = 84
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 40
                        RunOffData(1) = 57
                        RunOffData(2) = 77
                        RunOffData(3) = 86
                        RunOffData(4) = 91
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 70
                        RunOffData(1) = 85
                        RunOffData(2) = 95
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 34
                        RunOffData(1) = 54
                        RunOffData(2) = 75
                        RunOffData(3) = 86
                        RunOffData(4) = 92
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 39
                        RunOffData(1) = 57
                        RunOffData(2) = 77
                        RunOffData(3) = 86
                        RunOffData(4) = 91
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 72
                        RunOffData(1) = 87
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 40
                        RunOffData(1) = 59
                        RunOffData(2) = 80
                        RunOffData(3) = 90
                        RunOffData(4) = 94
                        RunOffData(5) = 97
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 3 Then
                ' Volume curve for infiltration 3. Reverse example: when Runoff_Output comes out
                ' as 1.25, VolumeReduction_Output2 = 90 + (95 - 90) * 0.25 / 0.5 = 92.5.
                ' Math.Round rounds that half to the even 92.
                VolumeReductionArray(0) = 23
                VolumeReductionArray(1) = 39
                VolumeReductionArray(2) = 63
                VolumeReductionArray(3) = 77
                VolumeReductionArray(4) = 85
                VolumeReductionArray(5) = 90
                VolumeReductionArray(6) = 95
                VolumeReductionArray(7) = 98
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 40
                        RunOffData(1) = 60
                        RunOffData(2) = 81
                        RunOffData(3) = 90
                        RunOffData(4) = 94
                        RunOffData(5) = 97
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 67
                        RunOffData(1) = 84
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' This curve reaches 100 at index 3. A reverse target of 100 is caught by
                        ' (99, 100] on the 0.4 to 0.6 segment and returns 0.6. Forward, any runoff
                        ' of 0.6 or more returns 100.
                        RunOffData(0) = 78
                        RunOffData(1) = 92
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        MsgBox("Currently there is no TN data")
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 60
                        RunOffData(2) = 81
                        RunOffData(3) = 90
                        RunOffData(4) = 94
                        RunOffData(5) = 97
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 68
                        RunOffData(1) = 85
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 64
                        RunOffData(1) = 83
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 60
                        RunOffData(2) = 81
                        RunOffData(3) = 90
                        RunOffData(4) = 94
                        RunOffData(5) = 97
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 68
                        RunOffData(1) = 85
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 69
                        RunOffData(1) = 86
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 42
                        RunOffData(1) = 61
                        RunOffData(2) = 81
                        RunOffData(3) = 89
                        RunOffData(4) = 93
                        RunOffData(5) = 96
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 71
                        RunOffData(1) = 86
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 36
                        RunOffData(1) = 56
                        RunOffData(2) = 79
                        RunOffData(3) = 89
                        RunOffData(4) = 94
                        RunOffData(5) = 97
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 60
                        RunOffData(2) = 81
                        RunOffData(3) = 89
                        RunOffData(4) = 94
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 74
                        RunOffData(1) = 89
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 62
                        RunOffData(2) = 83
                        RunOffData(3) = 92
                        RunOffData(4) = 97
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 4 Then
                ' Volume curve for infiltration 4. It reaches 99 at 2.0. Forward, runoff 1.0
                ' returns exactly 94 because it is the start of the 1.0 to 1.5 segment.
                VolumeReductionArray(0) = 28
                VolumeReductionArray(1) = 48
                VolumeReductionArray(2) = 72
                VolumeReductionArray(3) = 84
                VolumeReductionArray(4) = 90
                VolumeReductionArray(5) = 94
                VolumeReductionArray(6) = 98
                VolumeReductionArray(7) = 99
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 45
                        RunOffData(1) = 67
                        RunOffData(2) = 87
                        RunOffData(3) = 94
                        RunOffData(4) = 97
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 70
                        RunOffData(1) = 88
                        RunOffData(2) = 98
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' This curve reaches 100 at index 2. A reverse target of 100 lies in (95,
                        ' 100] and returns 0.2 + 0.2 * 5 / 5 = 0.4. VolumeReduction_Output2 is
                        ' then the infiltration 4 volume at 0.4, which is 72.
                        RunOffData(0) = 82
                        RunOffData(1) = 95
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        MsgBox("Currently there is no TN data")
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 46
                        RunOffData(1) = 67
                        RunOffData(2) = 87
                        RunOffData(3) = 94
                        RunOffData(4) = 97
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 70
                        RunOffData(1) = 88
                        RunOffData(2) = 98
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 69
                        RunOffData(1) = 88
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 46
                        RunOffData(1) = 67
                        RunOffData(2) = 87
                        RunOffData(3) = 94
                        RunOffData(4) = 97
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 71
                        RunOffData(1) = 88
                        RunOffData(2) = 98
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 74
                        RunOffData(1) = 91
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 48
                        RunOffData(1) = 68
                        RunOffData(2) = 87
                        RunOffData(3) = 94
                        RunOffData(4) = 97
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 74
                        RunOffData(1) = 89
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 38
                        RunOffData(1) = 61
                        RunOffData(2) = 84
                        RunOffData(3) = 94
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 46
                        RunOffData(1) = 67
                        RunOffData(2) = 87
                        RunOffData(3) = 94
                        RunOffData(4) = 97
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 76
                        RunOffData(1) = 91
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 45
                        RunOffData(1) = 68
                        RunOffData(2) = 89
                        RunOffData(3) = 96
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 5 Then
                ' Volume curve for infiltration 5, the highest. It reaches 100 only at 2.0.
                ' Forward, runoff 0.3 gives 60 + 22 * 0.1 / 0.2 = 71.
                VolumeReductionArray(0) = 38
                VolumeReductionArray(1) = 60
                VolumeReductionArray(2) = 82
                VolumeReductionArray(3) = 91
                VolumeReductionArray(4) = 96
                VolumeReductionArray(5) = 97
                VolumeReductionArray(6) = 99
                VolumeReductionArray(7) = 100
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 59
                        RunOffData(1) = 81
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 79
                        RunOffData(1) = 95
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' Reverse example on the first segment: a target of 95 lies in (91, 99],
                        ' so Runoff_Output = 0.1 + 0.1 * 4 / 8 = 0.15. VolumeReduction_Output2 =
                        ' 38 + (60 - 38) * 0.05 / 0.1 = 49. A target of 100 lies in (99, 100] and
                        ' returns 0.3.
                        RunOffData(0) = 91
                        RunOffData(1) = 99
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        MsgBox("Currently there is no TN data")
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 60
                        RunOffData(1) = 82
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 79
                        RunOffData(1) = 95
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 81
                        RunOffData(1) = 97
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 60
                        RunOffData(1) = 81
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 80
                        RunOffData(1) = 95
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 85
                        RunOffData(1) = 98
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 62
                        RunOffData(1) = 82
                        RunOffData(2) = 96
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 82
                        RunOffData(1) = 95
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 47
                        RunOffData(1) = 73
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 60
                        RunOffData(1) = 82
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 84
                        RunOffData(1) = 96
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 55
                        RunOffData(1) = 81
                        RunOffData(2) = 98
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            End If


        ElseIf bmp = 5 Then
            ' bmp 5 repeats the bmp 4 layout with its own numbers. Its infiltration 0 volume curve
            ' is higher at each index than the bmp 4 one (15 against 13 at the first point, 95
            ' against 94 at the last).
            If infiltration = 0 Then
                VolumeReductionArray(0) = 15
                VolumeReductionArray(1) = 28
                VolumeReductionArray(2) = 49
                VolumeReductionArray(3) = 64
                VolumeReductionArray(4) = 75
                VolumeReductionArray(5) = 82
                VolumeReductionArray(6) = 92
                VolumeReductionArray(7) = 95
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        ' Forward example: runoff_input 0.5 gives 57 + (73 - 57) * 0.1 / 0.2 = 65.
                        ' VolumeReduction_Output1 from the curve above is 49 + 15 * 0.1 / 0.2 =
                        ' 56.5; floating-point error in 0.5 - 0.4 puts it just under the half, so
                        ' it rounds to 56.
                        RunOffData(0) = 17
                        RunOffData(1) = 33
                        RunOffData(2) = 57
                        RunOffData(3) = 73
                        RunOffData(4) = 83
                        RunOffData(5) = 89
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 32
                        RunOffData(1) = 56
                        RunOffData(2) = 84
                        RunOffData(3) = 95
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 51
                        RunOffData(1) = 77
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 18
                        RunOffData(1) = 33
                        RunOffData(2) = 58
                        RunOffData(3) = 74
                        RunOffData(4) = 84
                        RunOffData(5) = 90
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 33
                        RunOffData(1) = 57
                        RunOffData(2) = 85
                        RunOffData(3) = 95
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 31
                        RunOffData(1) = 55
                        RunOffData(2) = 84
                        RunOffData(3) = 94
                        RunOffData(4) = 97
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 18
                        RunOffData(1) = 33
                        RunOffData(2) = 57
                        RunOffData(3) = 73
                        RunOffData(4) = 83
                        RunOffData(5) = 89
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 34
                        RunOffData(1) = 58
                        RunOffData(2) = 85
                        RunOffData(3) = 95
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 36
                        RunOffData(1) = 62
                        RunOffData(2) = 88
                        RunOffData(3) = 96
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 19
                        RunOffData(1) = 34
                        RunOffData(2) = 56
                        RunOffData(3) = 71
                        RunOffData(4) = 81
                        RunOffData(5) = 87
                        RunOffData(6) = 95
                        RunOffData(7) = 97
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 39
                        RunOffData(1) = 62
                        RunOffData(2) = 85
                        RunOffData(3) = 94
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' A low-starting curve that climbs late. Forward, runoff 1.5 returns 96.
                        ' Reverse, a target of 50 lies in (44, 63], so Runoff_Output = 0.4 + 0.2 *
                        ' 6 / 19, about 0.463.
                        RunOffData(0) = 10
                        RunOffData(1) = 21
                        RunOffData(2) = 44
                        RunOffData(3) = 63
                        RunOffData(4) = 76
                        RunOffData(5) = 85
                        RunOffData(6) = 96
                        RunOffData(7) = 99
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 18
                        RunOffData(1) = 33
                        RunOffData(2) = 57
                        RunOffData(3) = 72
                        RunOffData(4) = 82
                        RunOffData(5) = 88
                        RunOffData(6) = 96
                        RunOffData(7) = 98
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 43
                        RunOffData(1) = 68
                        RunOffData(2) = 91
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 13
                        RunOffData(1) = 27
                        RunOffData(2) = 52
                        RunOffData(3) = 70
                        RunOffData(4) = 82
                        RunOffData(5) = 90
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    End If
                End If
            ElseIf infiltration = 1 Then
                ' Volume curve for bmp 5, infiltration 1. Reverse example: when Runoff_Output is
                ' 0.7, VolumeReduction_Output2 = 70 + (79 - 70) * 0.1 / 0.2 = 74.5, which
                ' floating-point error puts just under the half, so it rounds to 74.
                VolumeReductionArray(0) = 18
                VolumeReductionArray(1) = 32
                VolumeReductionArray(2) = 55
                VolumeReductionArray(3) = 70
                VolumeReductionArray(4) = 79
                VolumeReductionArray(5) = 85
                VolumeReductionArray(6) = 93
                VolumeReductionArray(7) = 96
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 20
                        RunOffData(1) = 37
                        RunOffData(2) = 62
                        RunOffData(3) = 78
                        RunOffData(4) = 86
                        RunOffData(5) = 91
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 36
                        RunOffData(1) = 61
                        RunOffData(2) = 88
                        RunOffData(3) = 97
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 57
                        RunOffData(1) = 84
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 20
                        RunOffData(1) = 38
                        RunOffData(2) = 63
                        RunOffData(3) = 78
                        RunOffData(4) = 87
                        RunOffData(5) = 92
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 37
                        RunOffData(1) = 62
                        RunOffData(2) = 88
                        RunOffData(3) = 97
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 35
                        RunOffData(1) = 62
                        RunOffData(2) = 91
                        RunOffData(3) = 97
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 20
                        RunOffData(1) = 37
                        RunOffData(2) = 62
                        RunOffData(3) = 78
                        RunOffData(4) = 86
                        RunOffData(5) = 91
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 38
                        RunOffData(1) = 63
                        RunOffData(2) = 89
                        RunOffData(3) = 97
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 42
                        RunOffData(1) = 69
                        RunOffData(2) = 93
                        RunOffData(3) = 97
                        RunOffData(4) = 99
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 21
                        RunOffData(1) = 38
                        RunOffData(2) = 61
                        RunOffData(3) = 75
                        RunOffData(4) = 84
                        RunOffData(5) = 89
                        RunOffData(6) = 96
                        RunOffData(7) = 98
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 43
                        RunOffData(1) = 66
                        RunOffData(2) = 88
                        RunOffData(3) = 96
                        RunOffData(4) = 98
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' Reverse example: a target of 90 lies in (89, 98] on the 1.0 to 1.5
                        ' segment, so Runoff_Output = 1.0 + 0.5 * 1 / 9, about 1.056.
                        ' VolumeReduction_Output2 = 85 + 8 * 0.056 / 0.5, about 85.9, rounded to
                        ' 86.
                        RunOffData(0) = 11
                        RunOffData(1) = 24
                        RunOffData(2) = 49
                        RunOffData(3) = 68
                        RunOffData(4) = 81
                        RunOffData(5) = 89
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 21
                        RunOffData(1) = 37
                        RunOffData(2) = 62
                        RunOffData(3) = 76
                        RunOffData(4) = 85
                        RunOffData(5) = 90
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 47
                        RunOffData(1) = 73
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 15
                        RunOffData(1) = 31
                        RunOffData(2) = 57
                        RunOffData(3) = 75
                        RunOffData(4) = 86
                        RunOffData(5) = 93
                        RunOffData(6) = 99
                        RunOffData(7) = 99
                    End If
                End If
            ElseIf infiltration = 2 Then
                ' Volume curve for bmp 5, infiltration 2. Forward example: runoff_input 2.0 enters
                ' the closed last segment and gives VolumeReduction_Output1 = 97.
                VolumeReductionArray(0) = 22
                VolumeReductionArray(1) = 38
                VolumeReductionArray(2) = 62
                VolumeReductionArray(3) = 76
                VolumeReductionArray(4) = 84
                VolumeReductionArray(5) = 89
                VolumeReductionArray(6) = 95
                VolumeReductionArray(7) = 97
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 23
                        RunOffData(1) = 42
                        RunOffData(2) = 67
                        RunOffData(3) = 82
                        RunOffData(4) = 89
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 40
                        RunOffData(1) = 66
                        RunOffData(2) = 91
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 65
                        RunOffData(1) = 90
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 24
                        RunOffData(1) = 42
                        RunOffData(2) = 68
                        RunOffData(3) = 82
                        RunOffData(4) = 90
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 67
                        RunOffData(2) = 91
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 69
                        RunOffData(2) = 92
                        RunOffData(3) = 99
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 24
                        RunOffData(1) = 42
                        RunOffData(2) = 68
                        RunOffData(3) = 82
                        RunOffData(4) = 89
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 42
                        RunOffData(1) = 68
                        RunOffData(2) = 91
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 48
                        RunOffData(1) = 77
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 25
                        RunOffData(1) = 43
                        RunOffData(2) = 66
                        RunOffData(3) = 80
                        RunOffData(4) = 87
                        RunOffData(5) = 92
                        RunOffData(6) = 97
                        RunOffData(7) = 98
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 47
                        RunOffData(1) = 70
                        RunOffData(2) = 91
                        RunOffData(3) = 97
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 13
                        RunOffData(1) = 28
                        RunOffData(2) = 55
                        RunOffData(3) = 73
                        RunOffData(4) = 85
                        RunOffData(5) = 93
                        RunOffData(6) = 99
                        RunOffData(7) = 99
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 24
                        RunOffData(1) = 42
                        RunOffData(2) = 67
                        RunOffData(3) = 81
                        RunOffData(4) = 88
                        RunOffData(5) = 93
                        RunOffData(6) = 97
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 52
                        RunOffData(1) = 77
                        RunOffData(2) = 95
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 18
                        RunOffData(1) = 35
                        RunOffData(2) = 63
                        RunOffData(3) = 81
                        RunOffData(4) = 91
                        RunOffData(5) = 96
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 3 Then
                ' Volume curve for bmp 5, infiltration 3. Forward example: runoff_input 0.15 gives
                ' 26 + 19 * 0.05 / 0.1 = 35.5, which floating-point error puts just under the
                ' half, so it rounds to 35.
                VolumeReductionArray(0) = 26
                VolumeReductionArray(1) = 45
                VolumeReductionArray(2) = 68
                VolumeReductionArray(3) = 81
                VolumeReductionArray(4) = 88
                VolumeReductionArray(5) = 92
                VolumeReductionArray(6) = 97
                VolumeReductionArray(7) = 98
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 26
                        RunOffData(1) = 46
                        RunOffData(2) = 72
                        RunOffData(3) = 85
                        RunOffData(4) = 92
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 44
                        RunOffData(1) = 70
                        RunOffData(2) = 93
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 72
                        RunOffData(1) = 94
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 27
                        RunOffData(1) = 47
                        RunOffData(2) = 73
                        RunOffData(3) = 86
                        RunOffData(4) = 92
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 45
                        RunOffData(1) = 71
                        RunOffData(2) = 94
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 46
                        RunOffData(1) = 76
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 27
                        RunOffData(1) = 47
                        RunOffData(2) = 73
                        RunOffData(3) = 86
                        RunOffData(4) = 92
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 46
                        RunOffData(1) = 72
                        RunOffData(2) = 94
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 54
                        RunOffData(1) = 84
                        RunOffData(2) = 98
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 28
                        RunOffData(1) = 47
                        RunOffData(2) = 71
                        RunOffData(3) = 84
                        RunOffData(4) = 90
                        RunOffData(5) = 94
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 51
                        RunOffData(1) = 74
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 15
                        RunOffData(1) = 32
                        RunOffData(2) = 60
                        RunOffData(3) = 79
                        RunOffData(4) = 90
                        RunOffData(5) = 96
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 27
                        RunOffData(1) = 47
                        RunOffData(2) = 72
                        RunOffData(3) = 85
                        RunOffData(4) = 91
                        RunOffData(5) = 95
                        RunOffData(6) = 98
                        RunOffData(7) = 99
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 55
                        RunOffData(1) = 80
                        RunOffData(2) = 97
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 21
                        RunOffData(1) = 40
                        RunOffData(2) = 69
                        RunOffData(3) = 86
                        RunOffData(4) = 95
                        RunOffData(5) = 99
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 4 Then
                ' Volume curve for bmp 5, infiltration 4. It reaches 100 only at 2.0. Forward,
                ' runoff 1.75 gives 99 + 1 * 0.25 / 0.5 = 99.5, which rounds to the even 100.
                VolumeReductionArray(0) = 34
                VolumeReductionArray(1) = 55
                VolumeReductionArray(2) = 78
                VolumeReductionArray(3) = 88
                VolumeReductionArray(4) = 93
                VolumeReductionArray(5) = 96
                VolumeReductionArray(6) = 99
                VolumeReductionArray(7) = 100
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 32
                        RunOffData(1) = 55
                        RunOffData(2) = 81
                        RunOffData(3) = 91
                        RunOffData(4) = 96
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 50
                        RunOffData(1) = 77
                        RunOffData(2) = 97
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 81
                        RunOffData(1) = 98
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 33
                        RunOffData(1) = 56
                        RunOffData(2) = 81
                        RunOffData(3) = 92
                        RunOffData(4) = 96
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 51
                        RunOffData(1) = 78
                        RunOffData(2) = 97
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 55
                        RunOffData(1) = 84
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 33
                        RunOffData(1) = 55
                        RunOffData(2) = 81
                        RunOffData(3) = 91
                        RunOffData(4) = 96
                        RunOffData(5) = 98
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 52
                        RunOffData(1) = 79
                        RunOffData(2) = 97
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 63
                        RunOffData(1) = 92
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 35
                        RunOffData(1) = 56
                        RunOffData(2) = 80
                        RunOffData(3) = 90
                        RunOffData(4) = 95
                        RunOffData(5) = 97
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 57
                        RunOffData(1) = 80
                        RunOffData(2) = 96
                        RunOffData(3) = 99
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 19
                        RunOffData(1) = 39
                        RunOffData(2) = 71
                        RunOffData(3) = 89
                        RunOffData(4) = 97
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 33
                        RunOffData(1) = 55
                        RunOffData(2) = 80
                        RunOffData(3) = 90
                        RunOffData(4) = 95
                        RunOffData(5) = 97
                        RunOffData(6) = 99
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 62
                        RunOffData(1) = 86
                        RunOffData(2) = 98
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 25
                        RunOffData(1) = 48
                        RunOffData(2) = 79
                        RunOffData(3) = 94
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            ElseIf infiltration = 5 Then
                ' Volume curve for bmp 5, infiltration 5. It reaches 100 at 1.0, so any forward
                ' runoff from 1.0 to 2.0 gives VolumeReduction_Output1 = 100. Below the grid,
                ' runoff 0.05 gives 0.5 * 54 = 27.
                VolumeReductionArray(0) = 54
                VolumeReductionArray(1) = 76
                VolumeReductionArray(2) = 93
                VolumeReductionArray(3) = 97
                VolumeReductionArray(4) = 99
                VolumeReductionArray(5) = 100
                VolumeReductionArray(6) = 100
                VolumeReductionArray(7) = 100
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 50
                        RunOffData(1) = 75
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 68
                        RunOffData(1) = 92
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        ' This curve reaches 100 at index 1. A reverse target of 100 lies in (93,
                        ' 100] and returns 0.1 + 0.1 * 7 / 7 = 0.2, with VolumeReduction_Output2 =
                        ' 76. Forward, runoff 0.05 gives 0.5 * 93 = 46.5, which rounds to the even
                        ' 46.
                        RunOffData(0) = 93
                        RunOffData(1) = 100
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 51
                        RunOffData(1) = 76
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 69
                        RunOffData(1) = 93
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 77
                        RunOffData(1) = 99
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If


                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 50
                        RunOffData(1) = 75
                        RunOffData(2) = 94
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 70
                        RunOffData(1) = 93
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 84
                        RunOffData(1) = 99
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 53
                        RunOffData(1) = 76
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 73
                        RunOffData(1) = 92
                        RunOffData(2) = 99
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 32
                        RunOffData(1) = 60
                        RunOffData(2) = 93
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        RunOffData(0) = 51
                        RunOffData(1) = 75
                        RunOffData(2) = 93
                        RunOffData(3) = 98
                        RunOffData(4) = 99
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 2 Then
                        RunOffData(0) = 78
                        RunOffData(1) = 95
                        RunOffData(2) = 100
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    ElseIf pollutant = 3 Then
                        RunOffData(0) = 41
                        RunOffData(1) = 70
                        RunOffData(2) = 97
                        RunOffData(3) = 100
                        RunOffData(4) = 100
                        RunOffData(5) = 100
                        RunOffData(6) = 100
                        RunOffData(7) = 100
                    End If
                End If
            End If


        ElseIf bmp = 6 Then
            ' bmp 6 has no runoff curve. filtercourse 0 to 3 with land use and pollutant selects
            ' one percentage, written straight to BMPefficiency_Output. RunOffData stays zero and
            ' the whole interpolation section is skipped for bmp 6, so runoff_input and
            ' BMPefficiency_input are ignored. Runoff_Output and both VolumeReduction outputs keep
            ' their earlier values.
            If filtercourse = 0 Then
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        ' This fixed value replaces the interpolated result used for other bmp
                        ' codes. For pollutant 0, or for a filtercourse, land use or pollutant
                        ' code outside the handled ranges, BMPefficiency_Output is not assigned at
                        ' all and keeps its previous value.
                        BMPefficiency_Output = 62
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 92
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 85
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 62
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 92
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 90
                    End If
                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 62
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 92
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 88
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 60
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 92
                    ElseIf pollutant = 3 Then
                        ' For land use 3 the pollutant 3 value (63) is far below land uses 0 to 2
                        ' (85 to 90), and land use 4 (70) is also lower. The same pattern repeats
                        ' for each filtercourse below.
                        BMPefficiency_Output = 63
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 61
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 95
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 70
                    End If
                End If
            ElseIf filtercourse = 1 Then
                ' filtercourse 1. For land use 0 the pollutant 1 value rises with filtercourse:
                ' 62, 69, 74, 78 for codes 0 to 3. Each value is a whole number, so no rounding is
                ' involved on this path.
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 69
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 94
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 97
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 70
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 94
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 94
                    End If
                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 70
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 94
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 95
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 67
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 94
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 64
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 68
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 97
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 71
                    End If
                End If

            ElseIf filtercourse = 2 Then
                ' filtercourse 2. Values sit between those of filtercourse 1 and 3 for each land
                ' use and pollutant; for example, land use 4, pollutant 2 gives 95, 97, 98, 99
                ' across codes 0 to 3.
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 74
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 96
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 97
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 75
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 96
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 95
                    End If
                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 74
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 96
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 96
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 71
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 96
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 69
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 73
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 98
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 75
                    End If
                End If

            ElseIf filtercourse = 3 Then
                ' filtercourse 3, the highest code handled. Any larger filtercourse matches none
                ' of these branches, so BMPefficiency_Output is left unchanged with no message.
                If landuse = 0 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 78
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 97
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 98
                    End If
                ElseIf landuse = 1 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 79
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 98
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 95
                    End If
                ElseIf landuse = 2 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 78
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 98
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 96
                    End If
                ElseIf landuse = 3 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 75
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 97
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 74
                    End If
                ElseIf landuse = 4 Then
                    If pollutant = 0 Then 'TN data not available in Baltimore County dataset, so set all removal rates to zero; user gets warning message programmed
                        TextBox17.Text = 0
                        TextBox17.ForeColor = System.Drawing.Color.Silver
                        TextBox15.Text = 0
                        TextBox15.ForeColor = System.Drawing.Color.Silver
                        MsgBox("Currently there is no TN data")
                    ElseIf pollutant = 1 Then
                        BMPefficiency_Output = 77
                    ElseIf pollutant = 2 Then
                        BMPefficiency_Output = 99
                    ElseIf pollutant = 3 Then
                        BMPefficiency_Output = 79
                    End If
                End If
            End If
        End If

        'This next section of code calculates the percent removal given the runoff rate or the runoff rate given the percent removal
        'Much of this section replicated from the original PET.


        If bmp <> 6 Then
            ' Forward lookup: find the grid segment containing runoff_input and interpolate
            ' linearly between the two table points around it. The tests run in ascending order,
            ' and each lower bound repeats the previous upper bound, so exactly one branch fires
            ' for an input up to 2.0. Each segment is closed at its lower end and open at its
            ' upper end, except the last.
            If runoff_input < RunoffArray(0) Then
                ' Below 0.1 the result is scaled from the origin instead of between two points:
                ' output = runoff_input / 0.1 * first point. Example: 0.08 with a first point of
                ' 19 gives 15.2, rounded to 15. A negative runoff_input also lands here and gives
                ' a negative or zero percentage.
                BMPefficiency_Output = Math.Round(runoff_input / RunoffArray(0) * RunOffData(0))

                ' Only bmp 4 and 5 have a volume curve. For other codes VolumeReduction_Output1 is
                ' left as it was, not set to zero.
                If bmp = 4 Or bmp = 5 Then
                    ' Same proportional rule on the volume curve. Example: bmp 4, infiltration 0,
                    ' runoff 0.05 gives 0.5 * 13 = 6.5, which rounds to the even 6.
                    VolumeReduction_Output1 = Math.Round(runoff_input / RunoffArray(0) * VolumeReductionArray(0))
                End If
            ElseIf runoff_input >= RunoffArray(0) And runoff_input < RunoffArray(1) Then
                ' General segment formula: y0 + (y1 - y0) * (x - x0) / (x1 - x0). The divisor is a
                ' gap in the fixed runoff grid and is never zero. Example: points 19 and 33 with
                ' runoff_input 0.15 give 19 + 14 * 0.05 / 0.1 = 26.
                BMPefficiency_Output = Math.Round(RunOffData(0) + ((RunOffData(1) - RunOffData(0)) * (runoff_input - RunoffArray(0)) / (RunoffArray(1) - RunoffArray(0))))
                ' The volume output reuses the segment just chosen for the percentage, so the two
                ' outputs always refer to the same runoff_input.
                If bmp = 4 Or bmp = 5 Then
                    ' Same formula on VolumeReductionArray. Example: bmp 4, infiltration 0 volume
                    ' points 13 and 24 with runoff 0.15 give 13 + 11 * 0.5 = 18.5; floating-point
                    ' error in 0.15 - 0.1 puts it just under the half, so it rounds to 18.
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(0) + ((VolumeReductionArray(1) - VolumeReductionArray(0)) * (runoff_input - RunoffArray(0)) / (RunoffArray(1) - RunoffArray(0))))
                End If

            ElseIf runoff_input >= RunoffArray(1) And runoff_input < RunoffArray(2) Then
                ' Segment 0.2 to 0.4, width 0.2, twice the first segment's width, so the same
                ' change in runoff moves the result half as fast per table step. An input of
                ' exactly 0.2 lands here, not in the branch above.
                BMPefficiency_Output = Math.Round(RunOffData(1) + ((RunOffData(2) - RunOffData(1)) * (runoff_input - RunoffArray(1)) / (RunoffArray(2) - RunoffArray(1))))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(1) + ((VolumeReductionArray(2) - VolumeReductionArray(1)) * (runoff_input - RunoffArray(1)) / (RunoffArray(2) - RunoffArray(1))))
                End If
            ElseIf runoff_input >= RunoffArray(2) And runoff_input < RunoffArray(3) Then
                ' Segment 0.4 to 0.6. Example: points 53 and 64 with runoff 0.5 give 58.5 in exact
                ' arithmetic. Floating-point subtraction of 0.4 leaves it slightly below the half,
                ' so it rounds to 58.
                BMPefficiency_Output = Math.Round(RunOffData(2) + ((RunOffData(3) - RunOffData(2)) * (runoff_input - RunoffArray(2)) / (RunoffArray(3) - RunoffArray(2))))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(2) + ((VolumeReductionArray(3) - VolumeReductionArray(2)) * (runoff_input - RunoffArray(2)) / (RunoffArray(3) - RunoffArray(2))))
                End If

            ElseIf runoff_input >= RunoffArray(3) And runoff_input < RunoffArray(4) Then
                ' Segment 0.6 to 0.8, the same 0.2 width. The table points at 0.6 and 0.8 are
                ' interpolated directly with no extra weighting.
                BMPefficiency_Output = Math.Round(RunOffData(3) + ((RunOffData(4) - RunOffData(3)) * (runoff_input - RunoffArray(3)) / (RunoffArray(4) - RunoffArray(3))))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(3) + ((VolumeReductionArray(4) - VolumeReductionArray(3)) * (runoff_input - RunoffArray(3)) / (RunoffArray(4) - RunoffArray(3))))
                End If

            ElseIf runoff_input >= RunoffArray(4) And runoff_input < RunoffArray(5) Then
                ' Segment 0.8 to 1.0, the last 0.2-wide step before the grid widens.
                BMPefficiency_Output = Math.Round(RunOffData(4) + ((RunOffData(5) - RunOffData(4)) * (runoff_input - RunoffArray(4)) / (RunoffArray(5) - RunoffArray(4))))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(4) + ((VolumeReductionArray(5) - VolumeReductionArray(4)) * (runoff_input - RunoffArray(4)) / (RunoffArray(5) - RunoffArray(4))))
                End If

            ElseIf runoff_input >= RunoffArray(5) And runoff_input < RunoffArray(6) Then
                ' Segment 1.0 to 1.5, width 0.5. Example: points 46 and 47 with runoff 1.25 give
                ' exactly 46.5, which rounds to the even 46.
                BMPefficiency_Output = Math.Round(RunOffData(5) + ((RunOffData(6) - RunOffData(5)) * (runoff_input - RunoffArray(5)) / (RunoffArray(6) - RunoffArray(5))))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(5) + ((VolumeReductionArray(6) - VolumeReductionArray(5)) * (runoff_input - RunoffArray(5)) / (RunoffArray(6) - RunoffArray(5))))
                End If

            ElseIf runoff_input >= RunoffArray(6) And runoff_input <= RunoffArray(7) Then
                ' Last segment 1.5 to 2.0, closed at 2.0 by <= so the final table point is
                ' reachable. For runoff_input above 2.0 the empty branch that follows assigns
                ' nothing, so BMPefficiency_Output and VolumeReduction_Output1 keep their earlier
                ' values and no message is shown.
                BMPefficiency_Output = Math.Round(RunOffData(6) + ((RunOffData(7) - RunOffData(6)) * (runoff_input - RunoffArray(6)) / (RunoffArray(7) - RunoffArray(6))))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output1 = Math.Round(VolumeReductionArray(6) + ((VolumeReductionArray(7) - VolumeReductionArray(6)) * (runoff_input - RunoffArray(6)) / (RunoffArray(7) - RunoffArray(6))))
                End If

            ElseIf runoff_input > RunoffArray(7) Then
            End If

            ' Reverse lookup: find the pair of table points that brackets BMPefficiency_input and
            ' interpolate the runoff between their grid values. Each interval is open at the
            ' bottom and closed at the top, (a, b]. An interval whose ends are equal is empty, so
            ' a flat step is skipped and the target maps to the first runoff that reaches it.
            ' Tests run in order, so the first matching interval wins.
            If BMPefficiency_input <= RunOffData(0) Then
                ' Proportional from the origin: Runoff_Output = target / first point * 0.1.
                ' Example: 34 with a first point of 68 gives 0.05. When the first point is 0 (an
                ' all-zero curve) the assignment is skipped and Runoff_Output keeps its earlier
                ' value. A negative or zero target also enters this branch.
                If RunOffData(0) <> 0 Then Runoff_Output = BMPefficiency_input / RunOffData(0) * RunoffArray(0)
                ' For bmp 4 and 5 the volume figure is derived from the runoff just found, not
                ' from BMPefficiency_input, so it always uses Runoff_Output as it stands after the
                ' line above.
                If bmp = 4 Or bmp = 5 Then
                    ' Example: Runoff_Output 0.05 with a first volume point of 28 gives 0.5 * 28 =
                    ' 14. If the guard above skipped its assignment, this reads whatever
                    ' Runoff_Output held before the call.
                    VolumeReduction_Output2 = Math.Round(Runoff_Output / RunoffArray(0) * VolumeReductionArray(0))
                End If
            ElseIf BMPefficiency_input > RunOffData(0) And BMPefficiency_input <= RunOffData(1) Then
                ' Inverse of the forward formula: x0 + (x1 - x0) * (target - y0) / (y1 - y0). This
                ' branch is entered only when y0 < target <= y1, so y1 - y0 is positive and the
                ' division is safe. Runoff_Output is not rounded. Example: target 60 between 53
                ' and 64 gives about 0.527.
                Runoff_Output = RunoffArray(0) + (RunoffArray(1) - RunoffArray(0)) * (BMPefficiency_input - RunOffData(0)) / (RunOffData(1) - RunOffData(0))
                If bmp = 4 Or bmp = 5 Then
                    ' The volume curve is read at the new Runoff_Output on the same segment. That
                    ' runoff lies within the segment, so the volume result stays between the two
                    ' volume points.
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(0) + (VolumeReductionArray(1) - VolumeReductionArray(0)) * (Runoff_Output - RunoffArray(0)) / (RunoffArray(1) - RunoffArray(0)))
                End If
            ElseIf BMPefficiency_input > RunOffData(1) And BMPefficiency_input <= RunOffData(2) Then
                ' Segment for targets in (RunOffData(1), RunOffData(2)], mapping to runoff 0.2 to
                ' 0.4. Example: points 44 and 61 with a target of 50 give 0.2 + 0.2 * 6 / 17,
                ' about 0.271.
                Runoff_Output = RunoffArray(1) + (RunoffArray(2) - RunoffArray(1)) * (BMPefficiency_input - RunOffData(1)) / (RunOffData(2) - RunOffData(1))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(1) + (VolumeReductionArray(2) - VolumeReductionArray(1)) * (Runoff_Output - RunoffArray(1)) / (RunoffArray(2) - RunoffArray(1)))
                End If
            ElseIf BMPefficiency_input > RunOffData(2) And BMPefficiency_input <= RunOffData(3) Then
                ' Targets in (RunOffData(2), RunOffData(3)] map to runoff 0.4 to 0.6. If those two
                ' points are equal this test can never pass, and the target moves on to a later
                ' segment.
                Runoff_Output = RunoffArray(2) + (RunoffArray(3) - RunoffArray(2)) * (BMPefficiency_input - RunOffData(2)) / (RunOffData(3) - RunOffData(2))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(2) + (VolumeReductionArray(3) - VolumeReductionArray(2)) * (Runoff_Output - RunoffArray(2)) / (RunoffArray(3) - RunoffArray(2)))
                End If
            ElseIf BMPefficiency_input > RunOffData(3) And BMPefficiency_input <= RunOffData(4) Then
                ' Targets in (RunOffData(3), RunOffData(4)] map to runoff 0.6 to 0.8. Example:
                ' points 82 and 88 with a target of 85 give 0.7.
                Runoff_Output = RunoffArray(3) + (RunoffArray(4) - RunoffArray(3)) * (BMPefficiency_input - RunOffData(3)) / (RunOffData(4) - RunOffData(3))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(3) + (VolumeReductionArray(4) - VolumeReductionArray(3)) * (Runoff_Output - RunoffArray(3)) / (RunoffArray(4) - RunoffArray(3)))
                End If
            ElseIf BMPefficiency_input > RunOffData(4) And BMPefficiency_input <= RunOffData(5) Then
                ' Targets in (RunOffData(4), RunOffData(5)] map to runoff 0.8 to 1.0. Example:
                ' points 99 and 100 with a target of 100 give 1.0.
                Runoff_Output = RunoffArray(4) + (RunoffArray(5) - RunoffArray(4)) * (BMPefficiency_input - RunOffData(4)) / (RunOffData(5) - RunOffData(4))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(4) + (VolumeReductionArray(5) - VolumeReductionArray(4)) * (Runoff_Output - RunoffArray(4)) / (RunoffArray(5) - RunoffArray(4)))
                End If
            ElseIf BMPefficiency_input > RunOffData(5) And BMPefficiency_input <= RunOffData(6) Then
                ' Targets in (RunOffData(5), RunOffData(6)] map to runoff 1.0 to 1.5. Example:
                ' points 96 and 98 with a target of 97 give 1.25.
                Runoff_Output = RunoffArray(5) + (RunoffArray(6) - RunoffArray(5)) * (BMPefficiency_input - RunOffData(5)) / (RunOffData(6) - RunOffData(5))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(5) + (VolumeReductionArray(6) - VolumeReductionArray(5)) * (Runoff_Output - RunoffArray(5)) / (RunoffArray(6) - RunoffArray(5)))
                End If
            ElseIf BMPefficiency_input > RunOffData(6) And BMPefficiency_input <= RunOffData(7) Then
                ' Last segment, runoff 1.5 to 2.0. A target equal to RunOffData(7) returns 2.0
                ' only if RunOffData(6) is lower; otherwise an earlier segment catches it.
                Runoff_Output = RunoffArray(6) + (RunoffArray(7) - RunoffArray(6)) * (BMPefficiency_input - RunOffData(6)) / (RunOffData(7) - RunOffData(6))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(6) + (VolumeReductionArray(7) - VolumeReductionArray(6)) * (Runoff_Output - RunoffArray(6)) / (RunoffArray(7) - RunoffArray(6)))
                End If
            ElseIf BMPefficiency_input > RunOffData(7) Then
                ' Reached when the target is above the curve's value at runoff 2.0. Runoff_Output
                ' and VolumeReduction_Output2 are not assigned and keep their earlier values. On
                ' an all-zero curve any positive target lands here, which is why pollutant 0 can
                ' also show this message.
                MsgBox("The calculated treatment depth exceeds 2 inches")

                'the following section is to address step changes in the PET equations
            ElseIf BMPefficiency_input >= RunOffData(0) And BMPefficiency_input <= RunOffData(1) And RunOffData(0) = RunOffData(1) Then
                ' This group is tested only after every earlier ElseIf in the chain has failed,
                ' and each branch also needs two neighbouring points to be equal. This first one
                ' requires RunOffData(0) = RunOffData(1) and scales from the origin as the first
                ' branch does, dividing by RunOffData(0).
                Runoff_Output = BMPefficiency_input / RunOffData(0) * RunoffArray(0)
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(Runoff_Output / RunoffArray(0) * VolumeReductionArray(0))
                End If
            ElseIf BMPefficiency_input >= RunOffData(1) And BMPefficiency_input <= RunOffData(2) And RunOffData(1) = RunOffData(2) Then
                ' For equal points 1 and 2, this branch interpolates on the segment from point 0
                ' to point 1, the segment before the flat step. Each of the following branches
                ' keeps the same offset of one segment.
                Runoff_Output = RunoffArray(0) + (RunoffArray(1) - RunoffArray(0)) * (BMPefficiency_input - RunOffData(0)) / (RunOffData(1) - RunOffData(0))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(0) + (VolumeReductionArray(1) - VolumeReductionArray(0)) * (Runoff_Output - RunoffArray(0)) / (RunoffArray(1) - RunoffArray(0)))
                End If
            ElseIf BMPefficiency_input >= RunOffData(2) And BMPefficiency_input <= RunOffData(3) And RunOffData(2) = RunOffData(3) Then
                ' For equal points 2 and 3, interpolates on the 0.2 to 0.4 segment between points
                ' 1 and 2. The volume figure is read on that same segment.
                Runoff_Output = RunoffArray(1) + (RunoffArray(2) - RunoffArray(1)) * (BMPefficiency_input - RunOffData(1)) / (RunOffData(2) - RunOffData(1))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(1) + (VolumeReductionArray(2) - VolumeReductionArray(1)) * (Runoff_Output - RunoffArray(1)) / (RunoffArray(2) - RunoffArray(1)))
                End If
            ElseIf BMPefficiency_input >= RunOffData(3) And BMPefficiency_input <= RunOffData(4) And RunOffData(3) = RunOffData(4) Then
                ' For equal points 3 and 4, interpolates on the 0.4 to 0.6 segment between points
                ' 2 and 3.
                Runoff_Output = RunoffArray(2) + (RunoffArray(3) - RunoffArray(2)) * (BMPefficiency_input - RunOffData(2)) / (RunOffData(3) - RunOffData(2))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(2) + (VolumeReductionArray(3) - VolumeReductionArray(2)) * (Runoff_Output - RunoffArray(2)) / (RunoffArray(3) - RunoffArray(2)))
                End If
            ElseIf BMPefficiency_input >= RunOffData(4) And BMPefficiency_input <= RunOffData(5) And RunOffData(4) = RunOffData(5) Then
                ' For equal points 4 and 5, interpolates on the 0.6 to 0.8 segment between points
                ' 3 and 4.
                Runoff_Output = RunoffArray(3) + (RunoffArray(4) - RunoffArray(3)) * (BMPefficiency_input - RunOffData(3)) / (RunOffData(4) - RunOffData(3))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(3) + (VolumeReductionArray(4) - VolumeReductionArray(3)) * (Runoff_Output - RunoffArray(3)) / (RunoffArray(4) - RunoffArray(3)))
                End If
            ElseIf BMPefficiency_input >= RunOffData(5) And BMPefficiency_input <= RunOffData(6) And RunOffData(5) = RunOffData(6) Then
                ' For equal points 5 and 6, interpolates on the 0.8 to 1.0 segment between points
                ' 4 and 5.
                Runoff_Output = RunoffArray(4) + (RunoffArray(5) - RunoffArray(4)) * (BMPefficiency_input - RunOffData(4)) / (RunOffData(5) - RunOffData(4))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(4) + (VolumeReductionArray(5) - VolumeReductionArray(4)) * (Runoff_Output - RunoffArray(4)) / (RunoffArray(5) - RunoffArray(4)))
                End If
            ElseIf BMPefficiency_input >= RunOffData(6) And BMPefficiency_input <= RunOffData(7) And RunOffData(6) = RunOffData(7) Then
                ' For equal points 6 and 7, interpolates on the 1.0 to 1.5 segment between points
                ' 5 and 6. If none of these tests pass either, no reverse output is assigned in
                ' this call.
                Runoff_Output = RunoffArray(5) + (RunoffArray(6) - RunoffArray(5)) * (BMPefficiency_input - RunOffData(5)) / (RunOffData(6) - RunOffData(5))
                If bmp = 4 Or bmp = 5 Then
                    VolumeReduction_Output2 = Math.Round(VolumeReductionArray(5) + (VolumeReductionArray(6) - VolumeReductionArray(5)) * (Runoff_Output - RunoffArray(5)) / (RunoffArray(6) - RunoffArray(5)))
                End If
            End If
        End If
    End Sub

End Class
