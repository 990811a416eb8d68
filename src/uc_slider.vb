''' <summary>
''' Shows a power level from 1 to 9 both as a TrackBar position and as a row of nine check boxes,
''' and writes matching flags into power.level1 through power.level9. Moving the TrackBar fills the
''' check boxes and flags as a bar: every level up to the chosen value is on and every level above
''' it is off. Clicking a check box moves the TrackBar to that box's number and sets only that box's
''' own flag. The init_flag field is shared by all the handlers so that check box changes made in
''' code are not taken as user clicks. Every path that changes a flag then raises ScroolChange, so a
''' host can re-read the power flags.
''' </summary>
Public Class uc_slider
    ''' <summary>
    ''' Raised after each change to the power flags, with the sender and arguments of the control
    ''' event that caused it: TrackBar1 after a scroll, or the clicked check box after a click.
    ''' </summary>
    Public Event ScroolChange(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>
    ''' Gates the check box handlers. It stays False until Load has run and is held False while the
    ''' scroll handler rewrites the boxes, so changes made in code are not handled as clicks.
    ''' </summary>
    Dim init_flag As Boolean = False
    ''' <summary>
    ''' Fixes the TrackBar range before the check box handlers are enabled, so a handler that sets
    ''' TrackBar1.Value always writes a value inside 1..9.
    ''' </summary>
    Private Sub uc_slider_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TrackBar1.Maximum = 9
        TrackBar1.Minimum = 1
        ' From here on, a CheckedChanged event means a user click. Any change to a box's Checked
        ' state made during construction, before Load, is ignored.
        init_flag = True
    End Sub


    ''' <summary>
    ''' WinForms raises Scroll when the user moves the thumb, not when code assigns TrackBar1.Value.
    ''' So the Value assignments in the check box handlers do not re-enter this method.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Silences the nine CheckedChanged handlers while the boxes are rewritten. Without this,
        ' each assignment below would run a handler that moves TrackBar1.Value to that box's
        ' number and raises ScroolChange, up to nine times per scroll.
        init_flag = False
        CheckBox1.Checked = False
        CheckBox2.Checked = False
        CheckBox3.Checked = False
        CheckBox4.Checked = False
        CheckBox5.Checked = False
        CheckBox6.Checked = False
        CheckBox7.Checked = False
        CheckBox8.Checked = False
        CheckBox9.Checked = False

        ' Each case sets all nine boxes and all nine flags, so the result depends only on the
        ' current value and not on earlier state.
        Select Case TrackBar1.Value

            ' Worked example: a value of 4 lands in Case 4, which checks boxes 1 to 4 and sets
            ' level1 to level4 True and level5 to level9 False. Here, value 1 turns on only the
            ' first level.
            Case 1
                CheckBox1.Checked = True
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = False
                power.level3 = False
                power.level4 = False
                power.level5 = False
                power.level6 = False
                power.level7 = False
                power.level8 = False
                power.level9 = False

            Case 2
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = False
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = False
                power.level4 = False
                power.level5 = False
                power.level6 = False
                power.level7 = False
                power.level8 = False
                power.level9 = False

            Case 3
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = False
                CheckBox5.Checked = False
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = False
                power.level5 = False
                power.level6 = False
                power.level7 = False
                power.level8 = False
                power.level9 = False

            Case 4
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = False
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = False
                power.level6 = False
                power.level7 = False
                power.level8 = False
                power.level9 = False

            Case 5
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = False
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = True
                power.level6 = False
                power.level7 = False
                power.level8 = False
                power.level9 = False

            Case 6
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = True
                CheckBox7.Checked = False
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = True
                power.level6 = True
                power.level7 = False
                power.level8 = False
                power.level9 = False

            Case 7
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = True
                CheckBox7.Checked = True
                CheckBox8.Checked = False
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = True
                power.level6 = True
                power.level7 = True
                power.level8 = False
                power.level9 = False

            Case 8
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = True
                CheckBox7.Checked = True
                CheckBox8.Checked = True
                CheckBox9.Checked = False
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = True
                power.level6 = True
                power.level7 = True
                power.level8 = True
                power.level9 = False

            ' The top of the range, so every box and every flag is on.
            Case 9
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = True
                CheckBox7.Checked = True
                CheckBox8.Checked = True
                CheckBox9.Checked = True
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = True
                power.level6 = True
                power.level7 = True
                power.level8 = True
                power.level9 = True

            ' Any value outside 1..9 is treated like 9, with all levels on. The range set in Load
            ' keeps Value inside 1..9.
            Case Else
                CheckBox1.Checked = True
                CheckBox2.Checked = True
                CheckBox3.Checked = True
                CheckBox4.Checked = True
                CheckBox5.Checked = True
                CheckBox6.Checked = True
                CheckBox7.Checked = True
                CheckBox8.Checked = True
                CheckBox9.Checked = True
                power.level1 = True
                power.level2 = True
                power.level3 = True
                power.level4 = True
                power.level5 = True
                power.level6 = True
                power.level7 = True
                power.level8 = True
                power.level9 = True
        End Select


        ' Raised once, after all nine flags are consistent, so listeners never see a half-updated
        ' set of levels.
        RaiseEvent ScroolChange(sender, e)

        ' Turns user clicks back on. It is reset only here and in Load, so an exception thrown by
        ' a ScroolChange listener would leave the check box handlers disabled.
        init_flag = True

    End Sub
    ''' <summary>
    ''' Handles a user click on box 1. The box keeps whatever state the click gave it, and only
    ''' level1 follows it. The other boxes and flags are left as they are.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Returns early during Load-time setup and while the scroll handler is rewriting the
        ' boxes.
        If init_flag = False Then Return
        ' Moves the thumb to this box's position. Because the assignment comes from code, no
        ' Scroll event fires, so the other boxes are not refilled to match the new position.
        TrackBar1.Value = 1
        ' The flag takes the box's new state. Unchecking box 1 therefore sets level1 False even
        ' though the TrackBar now reads 1.
        If CheckBox1.Checked Then
            power.level1 = True
        Else
            power.level1 = False
        End If

        ' Sender here is CheckBox1, so listeners can tell a click apart from a scroll.
        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Same pattern as box 1, at position 2 and for level2. Clicking box 2 when the TrackBar reads
    ''' 7 moves it to 2, but leaves level3 to level7 unchanged.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 2
        If CheckBox2.Checked Then
            power.level2 = True
        Else
            power.level2 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 3: moves the TrackBar to 3 and mirrors the box's state into level3 only.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 3
        If CheckBox3.Checked Then
            power.level3 = True
        Else
            power.level3 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 4: moves the TrackBar to 4 and mirrors the box's state into level4 only.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 4
        If CheckBox4.Checked Then
            power.level4 = True
        Else
            power.level4 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 5: moves the TrackBar to 5 and mirrors the box's state into level5 only.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox5.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 5
        If CheckBox5.Checked Then
            power.level5 = True
        Else
            power.level5 = False
        End If


        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 6: moves the TrackBar to 6 and mirrors the box's state into level6 only.
    ''' </summary>
    Private Sub CheckBox6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox6.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 6
        If CheckBox6.Checked Then
            power.level6 = True
        Else
            power.level6 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 7: moves the TrackBar to 7 and mirrors the box's state into level7 only.
    ''' </summary>
    Private Sub CheckBox7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox7.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 7
        If CheckBox7.Checked Then
            power.level7 = True
        Else
            power.level7 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 8: moves the TrackBar to 8 and mirrors the box's state into level8 only.
    ''' </summary>
    Private Sub CheckBox8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox8.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 8
        If CheckBox8.Checked Then
            power.level8 = True
        Else
            power.level8 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub
    ''' <summary>
    ''' Box 9, the maximum. It moves the TrackBar to 9 and mirrors the box's state into level9 only.
    ''' Unchecking it still leaves the thumb at the top of the range.
    ''' </summary>
    Private Sub CheckBox9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged
        If init_flag = False Then Return
        TrackBar1.Value = 9
        If CheckBox9.Checked Then
            power.level9 = True
        Else
            power.level9 = False
        End If

        RaiseEvent ScroolChange(sender, e)
    End Sub

End Class
