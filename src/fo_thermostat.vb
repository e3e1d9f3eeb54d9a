''' <summary>
''' Edits the parameter set of one output function. On load it creates labels and spinners at run
''' time and decodes the bytes of row g_ui_output_index of ui_func_output into them. It shows only
''' the controls that the function number g_ui_output_sel uses. Byte 0 of the row tags which
''' function the bytes belong to; when it differs from g_ui_output_sel, every field takes a default
''' instead of being decoded. f_set_parameter_output_fo_thermostat runs the reverse mapping, writing
''' each control back into the same row, and f_para_sensor_tab builds fifteen sensor rows from the
''' sensor arrays. The poll check box drives Timer1, which alternates live output values into one or
''' two labels; OK, Apply, closing and tab clicks uncheck it, and FormClosing removes the created
''' controls from the group boxes.
''' </summary>
Public Class fo_thermostat
 
    ''' <summary>
    ''' OK first unchecks polling, and through the CheckedChanged handler that stops Timer1 and
    ''' fo_main.Timer2 before any dialog opens. It then shows fo_state twice as a modal dialog. Each
    ''' ShowDialog blocks, so the second showing starts only after the first has closed. Finally it
    ''' returns OK and closes the form, which runs FormClosing.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        'Save Output parameter.
        Cb_poll_output.Checked = False
        ' g_ui_state_index and g_ui_state_Dialog are set right before each ShowDialog, because
        ' fo_state opens with whatever they hold at that moment: first index 1 with code 4, then
        ' index 0 with code 1. The second pair is what the globals hold once OK finishes.
        g_ui_state_index = 1
        g_ui_state_Dialog = 4
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Apply runs the same unchecking and the same two fo_state dialogs as OK, but keeps the form
    ''' open. On Error Resume Next skips any failing statement, so an error in a dialog does not
    ''' stop the refresh loop below.
    ''' </summary>
    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_Button.Click

        On Error Resume Next
        'Save Output parameter.
        Dim i As Integer
        Cb_poll_output.Checked = False
        g_ui_state_index = 1
        g_ui_state_Dialog = 4
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()

        ' Re-records the current value of every spinner flagged in ui_check_output_exist into
        ' ui_check_output and turns its text black, the same step that ends f_para_output_tab. The
        ' recorded values then match the state just applied. Unflagged indices, such as the
        ' drop-down at index 1, keep their old entries.
        For i = 0 To 24 Step 1
            If ui_check_output_exist(i) = True Then
                ui_check_output(i) = NUUPDO_parameter_sensor(i).Value
                NUUPDO_parameter_sensor(i).ForeColor = Color.Black
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Cancel only sets the result and closes. The poll box is unchecked by FormClosing, which runs
    ''' as part of the close.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs on every close: OK, Cancel or the window frame. It first unchecks polling so both
    ''' timers stop, then removes the run-time controls. The removal blocks are keyed on the
    ''' g_ui_output_sel values used by the placement blocks in f_para_output_tab. On Error Resume
    ''' Next lets each removal line fail without stopping the rest.
    ''' </summary>
    Private Sub fo_thermostat_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Dim i As Integer
        Cb_poll_output.Checked = False
        ' Clears the per-row sensor controls for the 15 rows that f_para_sensor_tab builds, plus
        ' the header labels.
        For i = 0 To 7 Step 1
            GroupBox1.Controls.Remove(Lb_sensor(i))
        Next i
        For i = 0 To 14 Step 1
            GroupBox1.Controls.Remove(Cb_func_sensor(i))
            GroupBox1.Controls.Remove(Lb_channel(i))
            GroupBox1.Controls.Remove(Cmb_typ_sensor(i))
            GroupBox1.Controls.Remove(Lb_sensorID(i))
            GroupBox1.Controls.Remove(Bt_info_sensor(i))
            GroupBox1.Controls.Remove(Lb_sensor(i))
        Next i

        ' Indices 1, 2, 10, 11, 14 and 15 are placed for every function, so they are removed
        ' unconditionally. The blocks below handle only the controls that were placed for
        ' particular function numbers.
        i = 1
        GroupBox1.Controls.Remove(Lb_parameter_output(i))
        GroupBox1.Controls.Remove(Cmb_parameter_output(i))
        GroupBox1.Controls.Remove(Lb_parameter_output(2))
        GroupBox1.Controls.Remove(NUUPDO_parameter_sensor(2))
        GroupBox1.Controls.Remove(Lb_parameter_output(14))
        GroupBox1.Controls.Remove(Lb_parameter_output(15))
        For i = 10 To 11 Step 1
            GroupBox1.Controls.Remove(Lb_parameter_output(i))
            GroupBox1.Controls.Remove(NUUPDO_parameter_sensor(i))
        Next i
        ' First-column set: functions 60, 90, 62, 92, 75, 76, 105 and 106 had indices 3, 5, 8, 12,
        ' 16 and 17 placed by f_para_output_tab.
        If (g_ui_output_sel = 60) Or (g_ui_output_sel = 75) Or (g_ui_output_sel = 76) Or (g_ui_output_sel = 90) Or (g_ui_output_sel = 62) Or (g_ui_output_sel = 92) Or (g_ui_output_sel = 105) Or (g_ui_output_sel = 106) Then
 
            GroupBox3.Controls.Remove(Lb_parameter_output(3))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(3))
            GroupBox3.Controls.Remove(Lb_parameter_output(5))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(5))
            GroupBox1.Controls.Remove(Lb_parameter_output(8))
            GroupBox1.Controls.Remove(NUUPDO_parameter_sensor(8))
            GroupBox3.Controls.Remove(Lb_parameter_output(16))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(16))
            GroupBox3.Controls.Remove(Lb_parameter_output(17))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(17))
            GroupBox3.Controls.Remove(Lb_parameter_output(12))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(12))
        End If

        ' Second-column set: 61, 91, 62, 92, 75, 76, 105 and 106 had indices 4, 6, 13, 18 and 19
        ' placed. The six functions in both sets had both columns built and lose both here.
        If (g_ui_output_sel = 61) Or (g_ui_output_sel = 91) Or (g_ui_output_sel = 75) Or (g_ui_output_sel = 76) Or (g_ui_output_sel = 62) Or (g_ui_output_sel = 92) Or (g_ui_output_sel = 105) Or (g_ui_output_sel = 106) Then

            GroupBox3.Controls.Remove(Lb_parameter_output(4))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(4))
            GroupBox3.Controls.Remove(Lb_parameter_output(6))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(6))
            GroupBox3.Controls.Remove(Lb_parameter_output(18))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(18))
            GroupBox3.Controls.Remove(Lb_parameter_output(19))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(19))
            GroupBox3.Controls.Remove(Lb_parameter_output(13))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(13))
        End If

        ' Functions 120, 135 and 136 had only indices 12 and 8 placed, without the other
        ' first-column fields.
        If (g_ui_output_sel = 120) Or (g_ui_output_sel = 135) Or (g_ui_output_sel = 136) Then
            GroupBox3.Controls.Remove(Lb_parameter_output(12))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(12))
            GroupBox1.Controls.Remove(Lb_parameter_output(8))
            GroupBox1.Controls.Remove(NUUPDO_parameter_sensor(8))
        End If
  
        ' Functions 121, 135 and 136 had index 13 placed.
        If (g_ui_output_sel = 121) Or (g_ui_output_sel = 135) Or (g_ui_output_sel = 136) Then
            GroupBox3.Controls.Remove(Lb_parameter_output(13))
            GroupBox3.Controls.Remove(NUUPDO_parameter_sensor(13))
        End If

        ' Index 9 is removed for functions 90, 91, 105 and 106.
        If (g_ui_output_sel = 90) Or (g_ui_output_sel = 91) Or (g_ui_output_sel = 106) Or (g_ui_output_sel = 105) Then
            GroupBox1.Controls.Remove(Lb_parameter_output(9))
            GroupBox1.Controls.Remove(NUUPDO_parameter_sensor(9))
        End If
    End Sub

    ''' <summary>
    ''' f_language(5) runs before any control is built and before the title is formed from the
    ''' string tables. The output tab is built before the sensor tab.
    ''' </summary>
    Private Sub fo_thermostat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        f_language(5)
       
            f_para_output_tab()
            f_para_sensor_tab()
 
        ' Outputs 0 to 3 are numbered 1 to 4 with str_text(11). From index 4 on, str_text(12) is
        ' used and numbering restarts at 1: index 2 shows 3, index 5 shows 2.
        If g_ui_output_index < 4 Then
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(11) & " " & (g_ui_output_index + 1).ToString
        Else
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(12) & " " & (g_ui_output_index + 1 - 4).ToString
        End If

        ' The poll box tooltip is set after both tabs are built, from str_tooltip(9).
        Me.ToolTip1.SetToolTip(Me.Cb_poll_output, str_tooltip(9))
    End Sub

    ''' <summary>
    ''' Builds one label and usually one spinner per parameter index. Each field follows the same
    ''' order: create the label, call f_window_parameter(i), set range and step, then decode the
    ''' stored byte if row byte 0 equals g_ui_output_sel, else use a default. On Error Resume Next
    ''' means a failing statement, such as a value outside a spinner's range, skips only that line.
    ''' Fields are built for every function and placed into group boxes only at the end.
    ''' </summary>
    Public Function f_para_output_tab() As Integer
        'Output Tab 
        On Error Resume Next
        Dim i, k As Integer
        ' Existence flags are cleared first. Only indices placed below are set again, and the
        ' final loop and Apply record just those.
        For i = 0 To 24 Step 1
            ui_check_output_exist(i) = False
        Next i
        'i = 0 Is used like channel for onoff output parameter (For AVC,RCV,RCI.. not available)
        'i = 1 Is used as Setpoint 1 function and Input sensor fields output.
        'i = 2 Is used as Sensor Temp 3 for nua-ph
        'i = 10 Is used as Setpoint 1 value output. 
        'i = 11 Is used as Setpoint 2 value output. 
        'i = 12 is used as diff value or actor channel
        'i = 13 is used as diff value or actor channel
        'i = 3:4 Offset
        'i = 5:6 Filter
        'i = 7:8 Value for output jump function
        'i = 9 Value for output impluspause 
        'i = 14:15 Is used as lowering time
        'i = 20 Is used as function for calcolating value by change of the value.

        i = 1

        ' Index 1 is a drop-down, not a spinner. It is never flagged in ui_check_output_exist, so
        ' its value is never recorded.
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        ' Layout grid: labels sit at x 15 or 340 and spinners at x 200 or 525. Rows are 25 pixels
        ' apart from y 25, and each label is 2 pixels lower than its spinner row.
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 4 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)
        GroupBox1.Controls.Add(Lb_parameter_output(i))

        Cmb_parameter_output(i) = New System.Windows.Forms.ComboBox
        Cmb_parameter_output(i).Name = i.ToString 'Name of Select Box
        Cmb_parameter_output(i).Text = i.ToString 'Index of Select Box
        Cmb_parameter_output(i).Location = New Point(15 + 185, 25 * 4 + 25)
        Cmb_parameter_output(i).Size = New Size(100, 20)
        Cmb_parameter_output(i).DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' Item 0 is always str_fo_sensor(0). The save routine writes it as byte 32 and writes
        ' every other item n as (n - 1) * 25.5.
        Cmb_parameter_output(i).Items.Add(str_fo_sensor(0))

        ' Functions 120, 121, 135 and 136 get two further items, 0 and 1, instead of the eleven 0
        ' % to 100 % steps. Their list has three items, so the count check below rejects larger
        ' stored values.
        If g_ui_output_sel = 120 Or g_ui_output_sel = 121 Or g_ui_output_sel = 135 Or g_ui_output_sel = 136 Then
            Cmb_parameter_output(i).Items.Add(0)
            Cmb_parameter_output(i).Items.Add(1)
        Else
            For k = 0 To 10 Step 1
                Cmb_parameter_output(i).Items.Add((k * 10).ToString + " %")
            Next k
        End If

        ' Decoding inverts the save formula. Stored 51 gives 51 / 25.5 = 2; adding 1 selects item
        ' 3, "20 %". Saving item 3 gives (3 - 1) * 25.5 = 51 again. Byte 32 is tested first and
        ' always selects item 0. A value whose index would lie past the end of the list also falls
        ' back to item 0, as does a row for another function.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, i) = 32 Then
                Cmb_parameter_output(i).SelectedIndex = 0
            ElseIf Cmb_parameter_output(i).Items.Count > Math.Round(ui_func_output(g_ui_output_index, i) / 25.5, 1) + 1 Then
                Cmb_parameter_output(i).SelectedIndex = Math.Round(ui_func_output(g_ui_output_index, i) / 25.5, 1) + 1
            Else
                Cmb_parameter_output(i).SelectedIndex = 0
            End If
        Else
            Cmb_parameter_output(i).SelectedIndex = 0
        End If


        GroupBox1.Controls.Add(Cmb_parameter_output(i))

        'Temp Setpoint 1 Diff 1% + 0,1°C
        i = 10
        ' Setpoints 10 and 11 are decoded before indices 2, 3, 4 and 8, because those read
        ' NUUPDO_parameter_sensor(10) and (11) to scale their own bytes.
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 0 + 25)
        NUUPDO_parameter_sensor(i).Minimum = -125
        NUUPDO_parameter_sensor(i).Maximum = 124
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        ' Signed byte code: 0 to 125 stand for themselves and 126 to 250 for -1 to -125. So 130
        ' decodes to -(130 - 125) = -5, and saving -5 gives 5 + 125 = 130. Bytes above 250 fall to
        ' 0. A stored 125 decodes to 125, above this spinner's Maximum of 124, and the error from
        ' that assignment is skipped.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, i) > 125 And ui_func_output(g_ui_output_index, i) <= 250 Then

                NUUPDO_parameter_sensor(i).Value = -(ui_func_output(g_ui_output_index, i) - 125) ' 0 = -125% ; 125 = 0% ; 250 = 125 %
            ElseIf ui_func_output(g_ui_output_index, i) <= 125 Then

                NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i) ' 0 = -125% ; 125 = 0% ; 250 = 125 %
            Else
                NUUPDO_parameter_sensor(i).Value = 0
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 0
        End If


        'Temp Setpoint 2 Diff 2% + 0,1°C
        i = 11
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 2)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 1 + 25)
        NUUPDO_parameter_sensor(i).Minimum = -125
        NUUPDO_parameter_sensor(i).Maximum = 125
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        ' Uses the same signed byte code as setpoint 1, but with Maximum 125. It defaults to 40
        ' when the row belongs to another function or the byte is above 250.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, i) > 125 And ui_func_output(g_ui_output_index, i) <= 250 Then

                NUUPDO_parameter_sensor(i).Value = -(ui_func_output(g_ui_output_index, i) - 125)
            ElseIf ui_func_output(g_ui_output_index, i) <= 125 Then

                NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i)
            Else
                NUUPDO_parameter_sensor(i).Value = 40
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 40
        End If

        'Diff value
        i = 2

        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Index 2 is scaled by half the setpoint span, S2 / 2 - S1 / 2, where S1 and S2 are
        ' spinners 10 and 11. With S1 = 0 and S2 = 40 the factor is 20, so byte 51 decodes to 51 /
        ' 255 * 20 = 4.0 and byte 176 (51 + 125) to -4.0. Byte 125 and bytes 250 and above give 0.
        ' Equal setpoints make the factor 0, so every byte decodes to 0.
        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 2 + 25)
        NUUPDO_parameter_sensor(i).Minimum = -8
        NUUPDO_parameter_sensor(i).Maximum = 8
        NUUPDO_parameter_sensor(i).Increment = 0.1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 1
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, i) > 125 And ui_func_output(g_ui_output_index, i) < 250 Then

                NUUPDO_parameter_sensor(i).Value = (-Math.Round(((ui_func_output(g_ui_output_index, i) - 125) / 255) * ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2)), 1)) ' 255 = -12,7K ; if halfstep 1.8 then 10 % = 0.18* 
            ElseIf ui_func_output(g_ui_output_index, i) < 125 Then

                NUUPDO_parameter_sensor(i).Value = Math.Round(((ui_func_output(g_ui_output_index, i) / 255) * ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))), 1) ' 255 = 12,7K ; if halfstep 1.8 then 10 % = 0.18*
            Else
                NUUPDO_parameter_sensor(i).Value = 0
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 0
        End If


        'Diff value  Int 3
        i = 3

        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Index 3 uses the same half-span scaling without a sign: byte 51 with a factor of 20
        ' gives 4.0. Results above 10 fall back to 4, as does a row for another function.
        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 2 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 10
        NUUPDO_parameter_sensor(i).Increment = 0.1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 1
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If Math.Round((ui_func_output(g_ui_output_index, i) / 255) * ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2)), 1) <= 10 Then

                NUUPDO_parameter_sensor(i).Value = Math.Round(((ui_func_output(g_ui_output_index, i) / 255) * ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))), 1) ' 255 = 12,7K ; if halfstep 1.8 then 10 % = 0.18*
            Else
                NUUPDO_parameter_sensor(i).Value = 4
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 4
        End If

        'Offest temp Int4
        i = 4
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25 * 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Index 4 repeats the decoding of index 3. It sits in the right-hand column at x 340 and
        ' 525 and is placed only for the second-column set.
        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185 + 185 + 140, 25 * 2 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 10
        NUUPDO_parameter_sensor(i).Increment = 0.1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 1
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If Math.Round((ui_func_output(g_ui_output_index, i) / 255) * ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2)), 1) <= 10 Then

                NUUPDO_parameter_sensor(i).Value = Math.Round(((ui_func_output(g_ui_output_index, i) / 255) * ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))), 1) ' 255 = 12,7K if halfstep 1.8 then 10 % = 0.18*
            Else
                NUUPDO_parameter_sensor(i).Value = 4
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 4
        End If

        'Filter in 4°C
        i = 5
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 4)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Indices 5 and 6 show the stored byte unchanged, within 0 to 255, and default to 100.
        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 3 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 255
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i)
        Else
            NUUPDO_parameter_sensor(i).Value = 100
        End If

        'Filter int5
        i = 6
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25 * 4)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185 + 185 + 140, 25 * 3 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 255
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i)
        Else
            NUUPDO_parameter_sensor(i).Value = 100
        End If

        'func 8 
        'Temperatur off Output with UBot 
        i = 8
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Index 8 maps its byte linearly between the setpoints. The expression equals S2 + (S2 -
        ' S1) * (v - 255) / 255, so byte 0 gives S1 and 255 gives S2. With S1 = 0 and S2 = 10,
        ' byte 153 gives 10 + 10 * (-102 / 255) = 6. Results outside 0 to 10 fall back to 6.
        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185 + 185 + 140, 25)

        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 10
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            'UBot + ((UTop - UBot) / (Max PmaxBot) * Deltapmax)
            If NUUPDO_parameter_sensor(i).Maximum >= Math.Round((-(ui_func_output(g_ui_output_index, i) - 255) / -255) * (NUUPDO_parameter_sensor(11).Value - NUUPDO_parameter_sensor(10).Value) + NUUPDO_parameter_sensor(11).Value) And NUUPDO_parameter_sensor(i).Minimum <= Math.Round((-(ui_func_output(g_ui_output_index, i) - 255) / -255) * (NUUPDO_parameter_sensor(11).Value - NUUPDO_parameter_sensor(10).Value) + NUUPDO_parameter_sensor(11).Value) Then
                NUUPDO_parameter_sensor(i).Value = Math.Round((-(ui_func_output(g_ui_output_index, i) - 255) / -255) * (NUUPDO_parameter_sensor(11).Value - NUUPDO_parameter_sensor(10).Value) + NUUPDO_parameter_sensor(11).Value) '+ADO0 (0:0, 255:10)
            Else
                NUUPDO_parameter_sensor(i).Value = 6
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 6
        End If

        'func 9
        'Temperatur on Output with UBot 
        i = 9
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25 * 2)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Index 9 shows the byte unchanged and defaults to 15.
        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185 + 185 + 140, 25 * 1 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 255
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i)
        Else
            NUUPDO_parameter_sensor(i).Value = 15
        End If


        'Diff value  Int12
        i = 12

        ' Index 12 keeps its whole part in its own byte, using the signed +125 code, and its
        ' tenths digit in the high nibble of byte 14. Dividing the masked nibble by 160 turns
        ' digit * 16 into digit / 10. For 2.3, byte 12 is 2 and byte 14 is &H30 = 48, and 2 + 48 /
        ' 160 = 2.3. For -2.3, byte 12 is 127 with the same nibble, and the tenths are subtracted.
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 2)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 1 + 25)
        NUUPDO_parameter_sensor(i).Minimum = -125
        NUUPDO_parameter_sensor(i).Maximum = 125
        NUUPDO_parameter_sensor(i).Increment = 0.1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 1
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, i) > 125 And ui_func_output(g_ui_output_index, i) <= 250 Then

                NUUPDO_parameter_sensor(i).Value = -(ui_func_output(g_ui_output_index, i) - 125) - (ui_func_output(g_ui_output_index, 14) And &HF0) / 160 ' 0 = -125% ; 125 = 0% ; 250 = 125 % 
            ElseIf ui_func_output(g_ui_output_index, i) <= 125 Then

                NUUPDO_parameter_sensor(i).Value = (ui_func_output(g_ui_output_index, i)) + (ui_func_output(g_ui_output_index, 14) And &HF0) / 160 ' 0 = -125% ; 125 = 0% ; 250 = 125 %
            Else
                NUUPDO_parameter_sensor(i).Value = 20
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 20
        End If


        'Diff value  Int13
        i = 13

        ' Index 13 shares byte 14 with index 12 and uses the low nibble for its tenths digit,
        ' divided by 10. Byte 13 = 5 with low nibble 7 gives 5.7. It defaults to 23.
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25 * 2)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185 + 185 + 140, 25 * 1 + 25 * 1)
        NUUPDO_parameter_sensor(i).Minimum = -125
        NUUPDO_parameter_sensor(i).Maximum = 125
        NUUPDO_parameter_sensor(i).Increment = 0.1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 1
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, i) > 125 And ui_func_output(g_ui_output_index, i) <= 250 Then

                NUUPDO_parameter_sensor(i).Value = -(ui_func_output(g_ui_output_index, i) - 125) - (ui_func_output(g_ui_output_index, 14) And &HF) / 10 ' 0 = -125% ; 125 = 0% ; 250 = 125 % 
            ElseIf ui_func_output(g_ui_output_index, i) <= 125 Then

                NUUPDO_parameter_sensor(i).Value = (ui_func_output(g_ui_output_index, i)) + (ui_func_output(g_ui_output_index, 14) And &HF) / 10 ' 0 = -125% ; 125 = 0% ; 250 = 125 %
            Else
                NUUPDO_parameter_sensor(i).Value = 23
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 23
        End If
 
        'lowering time base INT 14
        i = 14
        ' Indices 14 and 15 get only labels. The settings shown next to them live in Cmb_lowering
        ' and Cmb_setpoint_adjustment, which are filled from byte 15 below.
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)
        'When ON-OFF Output is active Lowering time base is active

        'lowering setting base int15
        i = 15
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 4)
        Lb_parameter_output(i).Size = New Size(185, 20)
        'When ON-OFF Output is active Lowering time setting is active

        'lowewring Status
        i = 15
        ' Byte 15 packs two choices. The high nibble picks the Cmb_lowering entry: 0, &H20, &H40
        ' up to &HC0 in steps of &H20, then &HF0 for the last entry. The low nibble picks the
        ' adjustment entry: 0, 3 or 5. Byte 67 = &H43 selects lowering entry 2 and adjustment
        ' entry 1. Other high nibbles, such as &H10 or &HE0, and low nibbles other than 0, 3 or 5
        ' leave that combo's selection as it was.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If (ui_func_output(g_ui_output_index, i) And &HF0) = 0 Then
                Me.Cmb_lowering.SelectedIndex = 0
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &H20 Then
                Me.Cmb_lowering.SelectedIndex = 1
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &H40 Then
                Me.Cmb_lowering.SelectedIndex = 2
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &H60 Then
                Me.Cmb_lowering.SelectedIndex = 3
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &H80 Then
                Me.Cmb_lowering.SelectedIndex = 4
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &HA0 Then
                Me.Cmb_lowering.SelectedIndex = 5
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &HC0 Then
                Me.Cmb_lowering.SelectedIndex = 6
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF0) = &HF0 Then
                Me.Cmb_lowering.SelectedIndex = 7
            End If
            If (ui_func_output(g_ui_output_index, i) And &HF) = 0 Then
                Me.Cmb_setpoint_adjustment.SelectedIndex = 0
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF) = 3 Then
                Me.Cmb_setpoint_adjustment.SelectedIndex = 1
            ElseIf (ui_func_output(g_ui_output_index, i) And &HF) = 5 Then
                Me.Cmb_setpoint_adjustment.SelectedIndex = 2
            End If
        Else
            Me.Cmb_lowering.SelectedIndex = 0
            Me.Cmb_setpoint_adjustment.SelectedIndex = 0
        End If
        '"PminTop" Value of output jump from Tatmosphäric point as necessary
        i = 16
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 4 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 3 + 25 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 100
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            ' Indices 16 to 19 are percentages stored as percent * 2.55, so byte 102 shows 40 and
            ' byte 255 shows 100. The range test keeps shown values within 0 to 100. Indices 16
            ' and 18 default to 100, indices 17 and 19 to 0.
            If NUUPDO_parameter_sensor(i).Maximum >= ui_func_output(g_ui_output_index, i) / 2.55 And NUUPDO_parameter_sensor(i).Minimum <= ui_func_output(g_ui_output_index, i) / 2.55 Then
                NUUPDO_parameter_sensor(i).Value = (ui_func_output(g_ui_output_index, i) / 2.55)
            Else
                NUUPDO_parameter_sensor(i).Value = 100
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 100
        End If

        '"PmaxTOP" Value of output jump from the Tatmosphäric point as necessary 
        i = 17
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 5 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(200, 25 * 3 + 25 + 25 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 100
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If NUUPDO_parameter_sensor(i).Maximum >= ui_func_output(g_ui_output_index, i) / 2.55 And NUUPDO_parameter_sensor(i).Minimum <= ui_func_output(g_ui_output_index, i) / 2.55 Then
                NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i) / 2.55
            Else
                NUUPDO_parameter_sensor(i).Value = 0
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 0
        End If

        '"PminBOT" Value of output jump from Tatmosphäric point as necessary
        i = 18
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25 * 4 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(200 + 185 + 140, 25 * 3 + 25 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 100
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If NUUPDO_parameter_sensor(i).Maximum >= ui_func_output(g_ui_output_index, i) / 2.55 And NUUPDO_parameter_sensor(i).Minimum <= ui_func_output(g_ui_output_index, i) / 2.55 Then
                NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i) / 2.55
            Else
                NUUPDO_parameter_sensor(i).Value = 100
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 100
        End If

        '"PmaxBOT" Value of output jump from Tatmosphäric point as necessary  
        i = 19
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15 + 185 + 140, 2 + 25 * 5 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(200 + 185 + 140, 25 * 3 + 25 + 25 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 100
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If NUUPDO_parameter_sensor(i).Maximum >= ui_func_output(g_ui_output_index, i) / 2.55 And NUUPDO_parameter_sensor(i).Minimum <= ui_func_output(g_ui_output_index, i) / 2.55 Then
                NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i) / 2.55
            Else
                NUUPDO_parameter_sensor(i).Value = 0
            End If
        Else
            NUUPDO_parameter_sensor(i).Value = 0
        End If

        i = 21
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 2 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        ' Only bit 0 of byte 21 is used; when set, it selects the second entry of cmb_low_level.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If (ui_func_output(g_ui_output_index, i) And &H1) = 0 Then
                Me.cmb_low_level.SelectedIndex = 0
            Else
                Me.cmb_low_level.SelectedIndex = 1
            End If
        Else
            Me.cmb_low_level.SelectedIndex = 0
        End If
        
        'Diff value  Int22 + 23
        i = 22

        ' Index 22 is a counter spread over bytes 22 and 23 in base 255: value = low + high * 255,
        ' so 1000 is stored as low 235 and high 3. The Maximum of 65279 is 255 * 255 + 254, the
        ' largest value whose high part stays at or below 255.
        Lb_parameter_output(i) = New System.Windows.Forms.Label
        Lb_parameter_output(i).Name = i.ToString 'Name of label
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 2 + 25 * 1 + 25)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        NUUPDO_parameter_sensor(i).Location = New Point(15 + 185, 25 * 1 + 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        NUUPDO_parameter_sensor(i).Maximum = 65279
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i) + (ui_func_output(g_ui_output_index, i + 1) * 255)
        Else
            NUUPDO_parameter_sensor(i).Value = 0
        End If
        ' Index 22 goes into GroupBox5 and is flagged for every function.
        GroupBox5.Controls.Add(Lb_parameter_output(i))
        GroupBox5.Controls.Add(NUUPDO_parameter_sensor(i))

        ui_check_output_exist(i) = True


        '****************************************************************************************************************************************
        'ON - OFF
        '****************************************************************************************************************************************
        GroupBox1.Controls.Add(Lb_parameter_output(2))
        ' Controls placed for every function: index 2 and the label of 15 in GroupBox1, and the
        ' label of 14 in GroupBox5. Only the spinner indices are flagged.
        GroupBox1.Controls.Add(NUUPDO_parameter_sensor(2))
        ui_check_output_exist(2) = True

        GroupBox1.Controls.Add(Lb_parameter_output(15))
        GroupBox5.Controls.Add(Lb_parameter_output(14))

        ' Setpoints 10 and 11 are placed for every function, and indices 2, 3, 4 and 8 read them
        ' whether or not those fields are shown.
        For i = 10 To 11 Step 1
            GroupBox1.Controls.Add(Lb_parameter_output(i))
            GroupBox1.Controls.Add(NUUPDO_parameter_sensor(i))
            ui_check_output_exist(i) = True
        Next i

        ' The last lowering entry's text depends on the function: str_text(13) for 61, 91 and 121,
        ' and str_text(14) for 75, 76, 62, 92, 105, 106, 135 and 136. Other functions keep the
        ' text the combo already had.
        If g_ui_output_sel = 61 Or g_ui_output_sel = 91 Or g_ui_output_sel = 121 Then
            Me.Cmb_lowering.Items(7) = str_text(13)
        End If
        If g_ui_output_sel = 75 Or g_ui_output_sel = 76 Or g_ui_output_sel = 62 Or g_ui_output_sel = 92 Or g_ui_output_sel = 105 Or g_ui_output_sel = 106 Or g_ui_output_sel = 135 Or g_ui_output_sel = 136 Then
            Me.Cmb_lowering.Items(7) = str_text(14)
        End If

        '****************************************************************************************************************************************
        'Max 2 Sensors  ON - OFF  MAX 2 Actor ON - OFF
        '****************************************************************************************************************************************
        If (g_ui_output_sel = 60) Or (g_ui_output_sel = 90) Or (g_ui_output_sel = 75) Or (g_ui_output_sel = 76) Or (g_ui_output_sel = 62) Or (g_ui_output_sel = 92) Or (g_ui_output_sel = 105) Or (g_ui_output_sel = 106) Then
            ' For the first-column set, lbl_out1 shows str_text(0), or str_text(2) for 62 and 92.
            ' Functions 75, 76, 105 and 106 also show the second output label, value and unit,
            ' which Timer1 fills while polling.
            lbl_out1.Visible = True
            lbl_out1.Text = str_text(0)
            If (g_ui_output_sel = 62) Or (g_ui_output_sel = 92) Then
                lbl_out1.Text = str_text(2)
            End If
            If (g_ui_output_sel = 75) Or (g_ui_output_sel = 76) Or (g_ui_output_sel = 105) Or (g_ui_output_sel = 106) Then
                lbl_out2.Visible = True
                lbl_out2.Text = str_text(1)
                lbl_output_value_2.Visible = True
                lbl_unit_2.Visible = True
            End If


            'Diff value
            GroupBox3.Controls.Add(Lb_parameter_output(3))
            ' First-column fields 3, 5, 16, 17 and 12 go to GroupBox3, while 8 and the low-level
            ' label go to GroupBox5. Each spinner is flagged so that its value gets recorded at
            ' the end.
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(3))
            ui_check_output_exist(3) = True

            'Temp Setpoint 1 Diff 1% + 0.1°C & ON-OFF Diff 1%
            GroupBox3.Controls.Add(Lb_parameter_output(5))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(5))
            ui_check_output_exist(5) = True

            'Temperatur on Output with UBot 
            GroupBox5.Controls.Add(Lb_parameter_output(8))
            GroupBox5.Controls.Add(NUUPDO_parameter_sensor(8))
            ui_check_output_exist(8) = True

            GroupBox3.Controls.Add(Lb_parameter_output(16))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(16))
            ui_check_output_exist(16) = True

            GroupBox3.Controls.Add(Lb_parameter_output(17))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(17))
            ui_check_output_exist(17) = True

            'Diff value  Int12
            GroupBox3.Controls.Add(Lb_parameter_output(12))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(12))
            ui_check_output_exist(12) = True

            Label3.Visible = True

            GroupBox5.Controls.Add(Lb_parameter_output(21))
            cmb_low_level.Visible = True

        End If

        '****************************************************************************************************************************************
        'Max 2 Sensors
        '****************************************************************************************************************************************
        If (g_ui_output_sel = 61) Or (g_ui_output_sel = 91) Or (g_ui_output_sel = 62) Or (g_ui_output_sel = 92) Or (g_ui_output_sel = 75) Or (g_ui_output_sel = 76) Or (g_ui_output_sel = 105) Or (g_ui_output_sel = 106) Then
            ' In the second-column set, only 61 and 91 set lbl_out1 to str_text(1). Functions 62
            ' and 92 set str_text(2) again, having already done so in the first block.
            If (g_ui_output_sel = 61) Or (g_ui_output_sel = 91) Then
                lbl_out1.Visible = True
                lbl_out1.Text = str_text(1)
            End If
            If (g_ui_output_sel = 62) Or (g_ui_output_sel = 92) Then
                lbl_out1.Text = str_text(2)
            End If
 
            'Diff value
            GroupBox3.Controls.Add(Lb_parameter_output(4))
            ' Second-column fields 4, 6, 18, 19 and 13 go to GroupBox3 and are flagged. The
            ' low-level label and combo are shown here too.
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(4))
            ui_check_output_exist(4) = True

            'Temp Setpoint 1 Diff 1% + 0.1°C & ON-OFF Diff 1%
            GroupBox3.Controls.Add(Lb_parameter_output(6))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(6))
            ui_check_output_exist(6) = True

            GroupBox3.Controls.Add(Lb_parameter_output(18))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(18))
            ui_check_output_exist(18) = True

            GroupBox3.Controls.Add(Lb_parameter_output(19))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(19))
            ui_check_output_exist(19) = True

            'Diff value  Int12
            GroupBox3.Controls.Add(Lb_parameter_output(13))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(13))
            ui_check_output_exist(13) = True

            Label4.Visible = True

            GroupBox5.Controls.Add(Lb_parameter_output(21))
            cmb_low_level.Visible = True
        End If

        '****************************************************************************************************************************************
        'Sensor Temp with Sensor Temp Inlet
        '****************************************************************************************************************************************
        If g_ui_output_sel = 120 Or g_ui_output_sel = 135 Or g_ui_output_sel = 136 Then
            ' Functions 120, 135 and 136 hide both unit labels and place only index 12 (GroupBox3)
            ' and index 8 (GroupBox5). Functions 135 and 136 also show the second output label and
            ' value.
            lbl_unit.Visible = False
            lbl_unit_2.Visible = False
            lbl_out1.Visible = True
            lbl_out1.Text = str_text(0)
            If (g_ui_output_sel = 135) Or (g_ui_output_sel = 136) Then
                lbl_out2.Visible = True
                lbl_out2.Text = str_text(1)
                lbl_output_value_2.Visible = True
            End If
            'Diff value Inlet
            GroupBox3.Controls.Add(Lb_parameter_output(12))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(12))
            ui_check_output_exist(12) = True
            Label3.Visible = True
            GroupBox5.Controls.Add(Lb_parameter_output(8))
            GroupBox5.Controls.Add(NUUPDO_parameter_sensor(8))
            ui_check_output_exist(8) = True

        End If
        '****************************************************************************************************************************************
        'Sensor Temp with Sensor Temp Inlet for output 121
        '****************************************************************************************************************************************
        If g_ui_output_sel = 121 Or g_ui_output_sel = 135 Or g_ui_output_sel = 136 Then
            ' Functions 121, 135 and 136 add index 13. Only 121 sets lbl_out1 here, so 135 and 136
            ' keep the str_text(0) set in the previous block.
            lbl_unit.Visible = False
            lbl_unit_2.Visible = False
            If (g_ui_output_sel = 121) Then
                lbl_out1.Visible = True
                lbl_out1.Text = str_text(1)
            End If
     
            'Diff value Inlet
            GroupBox3.Controls.Add(Lb_parameter_output(13))
            GroupBox3.Controls.Add(NUUPDO_parameter_sensor(13))
            ui_check_output_exist(13) = True
            Label4.Visible = True
        End If
        '****************************************************************************************************************************************
        'Max 1 Sensors Max 1 Actor
        '****************************************************************************************************************************************
        If (g_ui_output_sel = 90) Or (g_ui_output_sel = 91) Or (g_ui_output_sel = 92) Or (g_ui_output_sel = 105) Or (g_ui_output_sel = 106) Then
            ' Functions 90, 91, 92, 105 and 106 hide the unit labels and add index 9 and the
            ' low-level row. These checks run after the earlier blocks, so a function in several
            ' sets ends with the last block's visibility: 105 shows lbl_unit_2 in the first block
            ' and hides it here.
            lbl_unit.Visible = False
            lbl_unit_2.Visible = False
            'Temp Setpoint 1 Diff 1% + 0.1°C & ON-OFF Diff 1%
            GroupBox5.Controls.Add(Lb_parameter_output(9))
            GroupBox5.Controls.Add(NUUPDO_parameter_sensor(9))
            ui_check_output_exist(9) = True
  
            GroupBox5.Controls.Add(Lb_parameter_output(21))
            cmb_low_level.Visible = True
        End If
        ' Records the displayed value of every flagged spinner into ui_check_output and turns its
        ' text black. Apply repeats this after its dialogs.
        For i = 0 To 24 Step 1
            If ui_check_output_exist(i) = True Then
                ui_check_output(i) = NUUPDO_parameter_sensor(i).Value
                NUUPDO_parameter_sensor(i).ForeColor = Color.Black
            End If
        Next i

    End Function
    ''' <summary>
    ''' Reverses the decoding of f_para_output_tab into row g_ui_output_index of ui_func_output.
    ''' Bytes 0 to 20 are zeroed first, so a byte not written below keeps 0; byte 20 for functions
    ''' 62 and 92 is one case. Bytes 21 to 23 are always written. Byte 0 receives g_ui_output_sel,
    ''' the tag the loader compares against to choose between decoding and defaults. On Error Resume
    ''' Next skips any failing line, leaving that byte at its cleared value.
    ''' </summary>
    Public Function f_set_parameter_output_fo_thermostat() As Integer
        On Error Resume Next

        Dim i, j As Integer

        For i = 0 To 20 Step 1
            ui_func_output(g_ui_output_index, i) = 0
        Next i

        'Linkage
        i = 0
        ui_func_output(g_ui_output_index, i) = g_ui_output_sel 'dev.output_art;
        'Sensor Sollwert 1
        i = 1
        ' Byte 1: item 0 saves 32, and item n saves (n - 1) * 25.5, so item 11 ("100 %") gives
        ' 255.
        If Cmb_parameter_output(1).SelectedIndex = 0 Then
            ui_func_output(g_ui_output_index, i) = 32
        Else
            ui_func_output(g_ui_output_index, i) = (Cmb_parameter_output(i).SelectedIndex - 1) * 25.5 ' 0 - 100% * 2,55
        End If

        'Status
        'Invert
        i = 2
        ' Bytes 2, 3 and 4 divide by the same half-span factor that the loader multiplies by. With
        ' S1 = 0 and S2 = 40 the factor is 20, so 4.0 saves as 255 / 20 * 4 = 51 and -4.0 as 51 +
        ' 125 = 176. Equal setpoints make the Decimal division raise an error. The line is then
        ' skipped and the byte keeps the 0 written by the clearing loop.
        If NUUPDO_parameter_sensor(i).Value >= 0 Then
            ui_func_output(g_ui_output_index, i) = (255 / ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))) * NUUPDO_parameter_sensor(i).Value 'Wert = Bereich 1 = Wert 1 ; Bereich 12,7 = Wert 255   255/12,7 = 20 
        Else
            ui_func_output(g_ui_output_index, i) = (255 / ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))) * (-NUUPDO_parameter_sensor(i).Value) + 125 'Wert = Bereich 1 = Wert 1 ; Bereich 12,7 = Wert 255   255/12,7 = 20 
        End If
        'Setpoint 1 Difference
        i = 3
        ui_func_output(g_ui_output_index, i) = (255 / ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))) * NUUPDO_parameter_sensor(i).Value 'Wert = Bereich 1 = Wert 1 ; Bereich 12,7 = Wert 255   255/12,7 = 20 

        'Setpoint 2 Difference 
        i = 4
        ui_func_output(g_ui_output_index, i) = (255 / ((NUUPDO_parameter_sensor(11).Value / 2) - (NUUPDO_parameter_sensor(10).Value / 2))) * NUUPDO_parameter_sensor(i).Value 'Wert = Bereich 1 = Wert 1 ; Bereich 12,7 = Wert 255   255/12,7 = 20 

        'Input Check address 
        i = 5
        ' Bytes 5 and 6 copy the spinner values unchanged.
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value

   
        'Differenz Hysterese 
        i = 6
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value

        'func 7 (Not available end user see UNI-PH and UNI-PH NUua manual 4.3.5)
        i = 7
        ' Byte 7 is written as 6, whatever the controls show.
        j = f_sensor_selected(g_ui_sensor_sel)
        ui_func_output(g_ui_output_index, i) = 6
  
        'Temperatur of output value are equal to 0.
        i = 8

        ' Byte 8 inverts the loader's line between the setpoints: 255 + 255 * (V - S2) / (S2 -
        ' S1). So V = S1 gives 0 and V = S2 gives 255; with S1 = 0 and S2 = 10, the value 6 saves
        ' as 153.
        ui_func_output(g_ui_output_index, i) = 255 - ((NUUPDO_parameter_sensor(i).Value - NUUPDO_parameter_sensor(11).Value) / (NUUPDO_parameter_sensor(11).Value - NUUPDO_parameter_sensor(10).Value) * (-255))

        'Temperatur of output value are equal to 255 
        i = 9
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value

        'Setpoint 1
        i = 10
        ' Setpoints use the signed code: non-negative values are stored as they are, negatives as
        ' magnitude + 125. So -5 saves as 130, which decodes back to -5.
        If NUUPDO_parameter_sensor(i).Value >= 0 Then
            ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value + 0 'From -127 to + 128 ; Setpoint 1 50 register =0  wert
        Else
            ui_func_output(g_ui_output_index, i) = -NUUPDO_parameter_sensor(i).Value + 125 'From -127 to + 128 ; Setpoint 1 50 register = 255 wert
        End If
        'Setpoint 2
        i = 11
        If NUUPDO_parameter_sensor(i).Value >= 0 Then
            ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value + 0 'From -127 to + 128 ; Setpoint 2 50 register =0  
        Else
            ui_func_output(g_ui_output_index, i) = -NUUPDO_parameter_sensor(i).Value + 125 'From -127 to + 128 ; Setpoint 2 50 register = 255 
        End If

        'Setpoint Offset (Diff)
        i = 12
        ' Byte 14 is built in three steps, and the order matters. Index 12 assigns its tenths
        ' digit * 16, the mask clears the low nibble, and index 13 then adds its own tenths digit.
        ' Values 2.3 and 5.7 give 3 * 16 + 7 = 55 = &H37. Handling 13 before 12 would let the
        ' plain assignment for index 12 overwrite it.
        If NUUPDO_parameter_sensor(i).Value >= 0 Then
            ui_func_output(g_ui_output_index, i) = Int(NUUPDO_parameter_sensor(i).Value) '0 - 250 Register with Offset +125
            ui_func_output(g_ui_output_index, 14) = ((NUUPDO_parameter_sensor(i).Value * 10) - (Int(NUUPDO_parameter_sensor(i).Value) * 10)) * 16
        Else
            ui_func_output(g_ui_output_index, i) = Int(-NUUPDO_parameter_sensor(i).Value) + 125 '0 - 250 Register with Offset +125 
            '125 = 0 125 < 0 && 125 > 0      125 > 0 && 250 > =125  125=125%
            'Setpoint Offset differenz 142 = 17% Offset 0 = 0 % 
            ui_func_output(g_ui_output_index, 14) = ((-NUUPDO_parameter_sensor(i).Value * 10) - (Int(-NUUPDO_parameter_sensor(i).Value) * 10)) * 16
        End If

        ' Spinner values have one decimal place, so each tenths digit is 0 to 9 and digit * 16 is
        ' at most 144, within the high nibble. The mask leaves the low nibble empty for index 13.
        ui_func_output(g_ui_output_index, 14) = ui_func_output(g_ui_output_index, 14) And &HF0

        'pluspause time to repeat once again the output at the end of the time.
        i = 13
        ' A negative value stores magnitude + 125 in byte 13 but its tenths digit without a sign.
        ' The loader restores the sign from byte 13 and subtracts the tenths.
        If NUUPDO_parameter_sensor(i).Value >= 0 Then
            ui_func_output(g_ui_output_index, i) = Int(NUUPDO_parameter_sensor(i).Value) '0 - 250 Register with Offset +125
            ui_func_output(g_ui_output_index, 14) = ui_func_output(g_ui_output_index, 14) + ((NUUPDO_parameter_sensor(i).Value * 10) - (Int(NUUPDO_parameter_sensor(i).Value) * 10))
        Else
            ui_func_output(g_ui_output_index, i) = Int(-NUUPDO_parameter_sensor(i).Value) + 125 '0 - 250 Register with Offset +125 
            '125 = 0 125 < 0 && 125 > 0      125 > 0 && 250 > =125  125=125%
            ui_func_output(g_ui_output_index, 14) = ui_func_output(g_ui_output_index, 14) + ((-NUUPDO_parameter_sensor(i).Value * 10) - (Int(-NUUPDO_parameter_sensor(i).Value) * 10))
        End If

        'lowering time , lowering status starting = 0 in Disable = 7
        i = 15
        ' Byte 15 is the lowering entry times 32, except the last entry, which gives 240 (&HF0).
        ' The adjustment then adds 0, 3 or 5. Entry 2 with adjustment 1 gives 64 + 3 = 67, which
        ' the loader splits back into the same two choices. A combo with no selection adds
        ' nothing.
        If Cmb_lowering.SelectedIndex = 0 Then
            ui_func_output(g_ui_output_index, i) = 0
        ElseIf Cmb_lowering.SelectedIndex = 1 Then
            ui_func_output(g_ui_output_index, i) = 32
        ElseIf Cmb_lowering.SelectedIndex = 2 Then
            ui_func_output(g_ui_output_index, i) = 64
        ElseIf Cmb_lowering.SelectedIndex = 3 Then
            ui_func_output(g_ui_output_index, i) = 96
        ElseIf Cmb_lowering.SelectedIndex = 4 Then
            ui_func_output(g_ui_output_index, i) = 128
        ElseIf Cmb_lowering.SelectedIndex = 5 Then
            ui_func_output(g_ui_output_index, i) = 160
        ElseIf Cmb_lowering.SelectedIndex = 6 Then
            ui_func_output(g_ui_output_index, i) = 192
        ElseIf Cmb_lowering.SelectedIndex = 7 Then
            ui_func_output(g_ui_output_index, i) = 240
        End If

        'Setpoint adj 
        If Cmb_setpoint_adjustment.SelectedIndex = 0 Then
            ui_func_output(g_ui_output_index, i) = ui_func_output(g_ui_output_index, i) + 0
        ElseIf Cmb_setpoint_adjustment.SelectedIndex = 1 Then
            ui_func_output(g_ui_output_index, i) = ui_func_output(g_ui_output_index, i) + 3
        ElseIf Cmb_setpoint_adjustment.SelectedIndex = 2 Then
            ui_func_output(g_ui_output_index, i) = ui_func_output(g_ui_output_index, i) + 5
        End If

        'Pminbottom
        i = 16
        ' Bytes 16 to 19 store percent * 2.55, so 40 % gives 102 and 100 % gives 255.
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value * 2.55 '0 - 250

        'Pmaxbottom
        i = 17
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value * 2.55 '0 - 250

        'Pmintop
        i = 18
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value * 2.55 '0 - 250

        'Pmaxtop
        i = 19
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value * 2.55 '0 - 250

        i = 20
        ' Byte 20 groups the functions: 1 for 60, 90 and 120; 2 for 61, 91 and 121; 3 for 75, 76,
        ' 105, 106, 135 and 136. Any other function number leaves the 0 from the clearing loop.
        If g_ui_output_sel = 60 Or g_ui_output_sel = 90 Or g_ui_output_sel = 120 Then
            ui_func_output(g_ui_output_index, i) = 1
        ElseIf g_ui_output_sel = 61 Or g_ui_output_sel = 91 Or g_ui_output_sel = 121 Then
            ui_func_output(g_ui_output_index, i) = 2
        ElseIf g_ui_output_sel = 75 Or g_ui_output_sel = 76 Or g_ui_output_sel = 105 Or g_ui_output_sel = 106 Or g_ui_output_sel = 135 Or g_ui_output_sel = 136 Then
            ui_func_output(g_ui_output_index, i) = 3
        End If
        'Low Level
        i = 21
        ' Byte 21: the first entry gives 0; any other state, including no selection, gives 1.
        If Me.cmb_low_level.SelectedIndex = 0 Then
            ui_func_output(g_ui_output_index, i) = 0
        Else
            ui_func_output(g_ui_output_index, i) = 1
        End If

        'Counts value
        i = 22
        ' Splits the counter in base 255. For 1000 the high part is Int(1000 / 255) = 3 and the
        ' low part is 1000 - 765 = 235, matching the loader's low + high * 255.
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value - ((Int(NUUPDO_parameter_sensor(i).Value / 255) * 255))
        ui_func_output(g_ui_output_index, i + 1) = Int(NUUPDO_parameter_sensor(i).Value / 255)
    End Function

    ''' <summary>
    ''' Builds the 15 sensor rows in GroupBox2. f_window_sensor_lbl(0) runs before header labels 0
    ''' to 3 are added, and f_window_sensor(i) runs before each row's controls are added and given
    ''' tooltips. Then f_set_sensor fills and enables each row, and the check boxes are set last.
    ''' </summary>
    Public Function f_para_sensor_tab() As Integer
        'GroupBox2 is Sensor parameter
        On Error Resume Next

        f_window_sensor_lbl(0)

        Dim i As Integer
        For i = 0 To 3 Step 1
            GroupBox2.Controls.Add(Lb_sensor(i))
        Next i

        For i = 0 To 14 Step 1
            f_window_sensor(i)

            GroupBox2.Controls.Add(Lb_channel(i))

            GroupBox2.Controls.Add(Cb_func_sensor(i))
            ToolTip1.SetToolTip(Cb_func_sensor(i), str_tooltip(5))

            GroupBox2.Controls.Add(Cmb_typ_sensor(i))
            ToolTip1.SetToolTip(Cmb_typ_sensor(i), str_tooltip(4))

            GroupBox2.Controls.Add(Lb_sensorID(i))

            GroupBox2.Controls.Add(Bt_learn_sensor(i))
            ToolTip1.SetToolTip(Bt_learn_sensor(i), str_tooltip(1))

            GroupBox2.Controls.Add(Bt_delete_sensor(i))
            ToolTip1.SetToolTip(Bt_delete_sensor(i), str_tooltip(6))

            GroupBox2.Controls.Add(Bt_info_sensor(i))
            ToolTip1.SetToolTip(Bt_info_sensor(i), str_tooltip(7))
        Next i

          ' f_set_sensor runs only after every row is attached, so each combo and button it fills
          ' or enables already sits in GroupBox2.
          For i = 0 To 14 Step 1
            f_set_sensor(i)
        Next i

        'Added if sensor is used by other output then value is preload
        For i = 0 To 14 Step 1
            ' A row's box is ticked when column g_ui_output_index + 6 of ui_func_sensor holds the
            ' current function number; output index 2 reads column 8. Entries of 0 and 255 never
            ' tick a box, even if the function number equals them.
            If g_ui_output_sel = (ui_func_sensor(i, g_ui_output_index + 6)) And Not (0 = ui_func_sensor(i, g_ui_output_index + 6)) And Not (255 = ui_func_sensor(i, g_ui_output_index + 6)) Then
                Cb_func_sensor(i).Checked = True
            Else
                Cb_func_sensor(i).Checked = False
            End If
        Next i

    End Function

    ''' <summary>
    ''' Fills the device drop-down for one sensor row and sets which of its controls are enabled. It
    ''' works from ui_sensor_ID(Index) and the device code in ui_func_sensor(Index, 14).
    ''' </summary>
    Public Function f_set_sensor(ByVal Index As Integer) As Integer
        On Error Resume Next
        Dim i, Dev As Integer
        '"0xFFFFFFFF" or null is available for every device
        If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
            ' An ID of "FFFFFFFF" or Nothing gets a filtered list of device names, and any other
            ' ID gets every non-empty name from 0 to 255. Mid is 1-based, so this test reads
            ' characters 23 and 24 of FT_EEPROM_Description. When they read "T3", devices 91 and
            ' 92 are left out as well as 122 and 95.
            If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                For i = 0 To 149 Step 1
                    If Len(str_cmb_device(i)) > 0 And i <> 122 And i <> 91 And i <> 92 Then
                        If i <> 95 Then 'device no support EEPROM sensor_ID
                            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                        End If
                    End If
                Next i
            Else
                For i = 0 To 149 Step 1
                    If Len(str_cmb_device(i)) > 0 And i <> 122 Then
                        If i <> 95 Then 'device no support EEPROM sensor_ID
                            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                        End If
                    End If
                Next i
            End If


            ' When characters 19 to 21 read "3.1", devices 150 and 151 are added. Devices 156 and
            ' 200 are appended in every case of this branch.
            If "3.1" = Mid(FT_EEPROM_Description, 19, 3) Then
                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(150))
                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(151))

            End If
            '"+++ End  device 150 to 155 begin with index 22"
            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(156))
            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(200))
        Else
            For i = 0 To 255 Step 1
                If Len(str_cmb_device(i)) > 0 Then
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                End If
            Next i
        End If
        ' The stored device code picks the combo text. Any device whose name differs from
        ' str_cmb_device(0) locks the combo, so a row with a device set cannot change type here.
        Dev = ui_func_sensor(Index, 14)
        Lb_sensorID(Index).Text = ui_sensor_ID(Index)
        Cmb_typ_sensor(Index).Text = str_cmb_device(Dev)

        If Cmb_typ_sensor(Index).Text <> str_cmb_device(0) Then
            Cmb_typ_sensor(Index).Enabled = False
            Cmb_typ_sensor(Index).BackColor = Color.White
        End If
        ' The function box is disabled for codes above 149 and for 122, except 156, 200 and 255;
        ' code 0 is also left alone. For example, 150 is disabled here.
        If (Dev > 149 Or Dev = 122) And Dev <> 200 And Dev <> 156 And Dev <> 255 And Dev <> 0 Then
            Cb_func_sensor(Index).Enabled = False
        End If
        ' This test runs after the disabling test, so under "3.1" it re-enables 150 and 151. The
        ' check for 95 comes last and disables it in every case.
        If "3.1" = Mid(FT_EEPROM_Description, 19, 3) Then
            If Dev = 150 Or Dev = 151 Then
                Cb_func_sensor(Index).Enabled = True
            End If
        End If
        If Dev = 95 Then
            Cb_func_sensor(Index).Enabled = False
        End If

        ' Button states follow the ID: "FFFFFFFF" allows only learning, Nothing allows none, and
        ' any other ID allows delete and info but not learn.
        If ui_sensor_ID(Index) = "FFFFFFFF" Then
            'Learn Button active
            Bt_learn_sensor(Index).Enabled = True
            'delete Button inactive
            Bt_delete_sensor(Index).Enabled = False
            'Info Button inactive
            Bt_info_sensor(Index).Enabled = False
        ElseIf ui_sensor_ID(Index) = Nothing Then
            Bt_learn_sensor(Index).Enabled = False
            Bt_delete_sensor(Index).Enabled = False
            Bt_info_sensor(Index).Enabled = False
        Else
            'Learn Button inactive
            Bt_learn_sensor(Index).Enabled = False
            'delete Button active
            Bt_delete_sensor(Index).Enabled = True
            'Info Button active
            Bt_info_sensor(Index).Enabled = True
        End If

    End Function

    ''' <summary>
    ''' Setting Checked from code also runs this handler; that is how OK, Apply, FormClosing and the
    ''' tab click stop both timers. Setting Checked to the value it already has raises no event.
    ''' Turning it on starts Timer1 and fo_main.Timer2 and whitens the value label. The second value
    ''' label follows only for functions 75, 76, 105, 106, 135 and 136.
    ''' </summary>
    Private Sub Cb_poll_output_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cb_poll_output.CheckedChanged
        If Cb_poll_output.Checked = True Then
            fo_main.Timer2.Enabled = True
            Timer1.Enabled = True
            lbl_output_value.BackColor = Color.White
            If (75 = g_ui_output_sel) Or (76 = g_ui_output_sel) Or (105 = g_ui_output_sel) Or (106 = g_ui_output_sel) Or (135 = g_ui_output_sel) Or (136 = g_ui_output_sel) Then
                lbl_output_value_2.BackColor = Color.White
            End If
         Else
            fo_main.Timer2.Enabled = False
            Timer1.Enabled = False
            lbl_output_value.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
            If (75 = g_ui_output_sel) Or (76 = g_ui_output_sel) Or (105 = g_ui_output_sel) Or (106 = g_ui_output_sel) Or (135 = g_ui_output_sel) Or (136 = g_ui_output_sel) Then
                lbl_output_value_2.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Each tick updates one label, alternating through g_ui_state_info. In state 0 it writes
    ''' output g_ui_output_index to lbl_output_value and, for 75, 76, 105, 106, 135 and 136, moves
    ''' to state 1. In state 1 it writes the next output to lbl_output_value_2 and returns to 0.
    ''' Other functions stay in state 0, and any other value of g_ui_state_info makes ticks do
    ''' nothing.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If g_ui_state_info = 0 Then
            ' Outputs 0 to 3 are shown divided by 25.5 to one decimal, so 255 reads 10 and 204
            ' reads 8. Outputs from index 4 up are shown as rounded raw values.
            If g_ui_output_index < 4 Then
                Me.lbl_output_value.Text = Math.Round(g_ui_output_value(g_ui_output_index) / 25.5, 1)
            Else
                Me.lbl_output_value.Text = Math.Round(g_ui_output_value(g_ui_output_index))
            End If

            If (75 = g_ui_output_sel) Or (76 = g_ui_output_sel) Or (105 = g_ui_output_sel) Or (106 = g_ui_output_sel) Or (135 = g_ui_output_sel) Or (136 = g_ui_output_sel) Then
                g_ui_state_info = 1
            End If
        ElseIf g_ui_state_info = 1 Then
            If (75 = g_ui_output_sel) Or (76 = g_ui_output_sel) Or (105 = g_ui_output_sel) Or (106 = g_ui_output_sel) Or (135 = g_ui_output_sel) Or (136 = g_ui_output_sel) Then
                If g_ui_output_index < 4 Then
                    ' g_ui_state_info is 1 in this branch, so the index read is the output right
                    ' after g_ui_output_index.
                    Me.lbl_output_value_2.Text = Math.Round(g_ui_output_value(g_ui_output_index + g_ui_state_info) / 25.5, 1)
                Else
                    Me.lbl_output_value_2.Text = Math.Round(g_ui_output_value(g_ui_output_index + g_ui_state_info))
                End If
            End If

            g_ui_state_info = 0
        End If

    End Sub

    ''' <summary>
    ''' Any click on the tab control unchecks polling, which stops both timers through the
    ''' CheckedChanged handler.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Me.Cb_poll_output.Checked = False
    End Sub

 
End Class
