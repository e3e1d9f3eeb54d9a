''' <summary>
''' Lets the user set up one output as a multi-stage fan, shows which sensors are tied to it, and
''' passes the settings on through shared globals. On load, f_para_output_tab builds the stage
''' controls from row g_ui_output_index of ui_func_output. It uses defaults when that row holds
''' another function code, and f_para_sensor_tab fills the 15 sensor rows.
''' f_set_parameter_output_fo_fan packs the controls back into the same row with the same encoding.
''' OK and Apply open fo_state twice in sequence, and the poll check box drives Timer1, whose ticks
''' show live output values one label at a time.
''' </summary>
Public Class fo_fan
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Unchecking polling first runs Cb_poll_output_CheckedChanged, which stops Timer1 and
        ' fo_main.Timer2 before the modal dialogs open.
        Me.Cb_poll_output.Checked = False
        g_ui_state_index = 1 '0=nur Zustand zeigen, 1= Zustand ändern
        g_ui_state_Dialog = 8
        ' fo_state is shown twice, first with dialog code 8 in change mode, then with code 1 in
        ' show mode. ShowDialog blocks, so the globals for the second pass are set only after the
        ' first one closes.
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_Button.Click
        ' Any error in the steps below is skipped, so a failing dialog pass does not prevent the
        ' baseline refresh at the end.
        On Error Resume Next
        Me.Cb_poll_output.Checked = False

        g_ui_state_index = 1 '0=nur Zustand zeigen, 1= Zustand ändern
        g_ui_state_Dialog = 8
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()

        ' After fo_state has run, the current up-down values become the new baseline in
        ' ui_check_output and are painted black again, the same step f_para_output_tab ends with.
        ' Slots without a control are passed over through ui_check_output_exist.
        For i As Integer = 0 To 24
            If ui_check_output_exist(i) = True Then
                ui_check_output(i) = NUUPDO_parameter_sensor(i).Value
                NUUPDO_parameter_sensor(i).ForeColor = Color.Black
            End If
        Next i
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub fo_fan_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        On Error Resume Next
        ' Turning polling off stops both timers before the sensor controls are detached.
        Me.Cb_poll_output.Checked = False
        ' Detaches the shared sensor control arrays from GroupBox1, with any error in a removal
        ' skipped by On Error Resume Next.
        For i As Integer = 0 To 7
            Me.GroupBox1.Controls.Remove(Lb_sensor(i))
        Next i
        For i As Integer = 0 To 14
            Me.GroupBox1.Controls.Remove(Cb_func_sensor(i))
            Me.GroupBox1.Controls.Remove(Lb_channel(i))
            Me.GroupBox1.Controls.Remove(Cmb_typ_sensor(i))
            Me.GroupBox1.Controls.Remove(Lb_sensorID(i))
            Me.GroupBox1.Controls.Remove(Bt_info_sensor(i))
            Me.GroupBox1.Controls.Remove(Lb_sensor(i))
        Next i
    End Sub

    Private Sub fo_fan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before the builders and the title code, which read the str_sensor_parameter,
        ' str_fo_sensor, str_text and str_tooltip text arrays.
        Call f_language(8)
        Call f_para_output_tab()
        Call f_para_sensor_tab()

        ' Outputs below index 4 and the rest are numbered separately in the title. Index 2 reads
        ' as number 3 with str_text(11), and index 5 reads as number 2 with str_text(12).
        If g_ui_output_index < 4 Then
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(11) & " " & (g_ui_output_index + 1).ToString
            lbl_out1.Text = str_sensor_parameter(11)
        Else
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(12) & " " & (g_ui_output_index + 1 - 4).ToString
            lbl_out1.Text = str_sensor_parameter(12)
            ' Function 111 shows a second value label and 112 shows a second and a third, matching
            ' the extra values Timer1_Tick cycles through.
            If g_ui_output_sel = 111 Or g_ui_output_sel = 112 Then
                lbl_out2.Visible = True
                lbl_output_value_2.Visible = True
                lbl_out2.Text = str_sensor_parameter(13)
            End If
            If g_ui_output_sel = 112 Then
                lbl_out3.Visible = True
                lbl_output_value_3.Visible = True
                lbl_out3.Text = str_sensor_parameter(14)
            End If
            lbl_unit.Visible = False
        End If

        ToolTip1.SetToolTip(Cb_poll_output, str_tooltip(9))
    End Sub

    ''' <summary>
    ''' Writes the controls back into row g_ui_output_index of ui_func_output, using the inverse of
    ''' the encoding f_para_output_tab reads. Slot 0 gets the function code, 1 the failure stage, 3
    ''' the stage count, 4 to 6 the switch percentages and 10 the on-duration. Slots 0 to 20 are
    ''' cleared first, so slots not written here, such as 2 and 7 to 9, end up 0.
    ''' </summary>
    Function f_set_parameter_output_fo_fan() As Integer
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        For i = 0 To 20
            ui_func_output(g_ui_output_index, i) = 0
        Next i
        i = 0
        ui_func_output(g_ui_output_index, i) = g_ui_output_sel
        i = 1
        If Cmb_parameter_output(1).SelectedIndex = 0 Then
            ' List entry 0 means unchanged and is stored as 32; entry k+1 stores stage k, so entry
            ' 3 stores 2.
            ui_func_output(g_ui_output_index, i) = 32
        Else
            ui_func_output(g_ui_output_index, i) = Cmb_parameter_output(i).SelectedIndex - 1
        End If
        i = 2   '''''' CB close_move
        i = 3   'channenel min
        ' The count list starts at 1, so selected index 2 stores 3.
        ui_func_output(g_ui_output_index, i) = Cmb_parameter_output(i).SelectedIndex + 1
        ' The loop runs once with j = 0, so it fills only slots 4, 5 and 6.
        For j = 0 To 0 'Tabelle sensor_parameter
            i = 4 'typ_sensor
            ui_func_output(g_ui_output_index, i + j * 3) = NUUPDO_parameter_sensor(i + j * 3).Value
            i = 5 'max_wert
            ui_func_output(g_ui_output_index, i + j * 3) = NUUPDO_parameter_sensor(i + j * 3).Value
            i = 6 'min_wert
            ui_func_output(g_ui_output_index, i + j * 3) = NUUPDO_parameter_sensor(i + j * 3).Value
        Next j
        i = 10
        ui_func_output(g_ui_output_index, i) = NUUPDO_parameter_sensor(i).Value
    End Function

    Function f_para_output_tab() As Integer
        On Error Resume Next
        Dim i, k As Integer
        ' Clears every existence flag so that only the slots built below take part in the baseline
        ' loop at the end.
        For i = 0 To 24
            ui_check_output_exist(i) = False
        Next i

        'Failure output: "unchanged", then stage 0 to 3 (stored as the stage number, 32 = unchanged)
        i = 1
        Lb_parameter_output(i) = New Label
        Lb_parameter_output(i).Name = i.ToString
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 27)
        Lb_parameter_output(i).Size = New Size(185, 20)

        Cmb_parameter_output(i) = New ComboBox
        Cmb_parameter_output(i).Name = i.ToString
        Cmb_parameter_output(i).Text = i.ToString
        Cmb_parameter_output(i).Location = New Point(200, 25)
        Cmb_parameter_output(i).Size = New Size(100, 20)
        Cmb_parameter_output(i).DropDownStyle = ComboBoxStyle.DropDownList
        Cmb_parameter_output(i).Items.Add(str_fo_sensor(0))
        For k = 0 To 3
            Cmb_parameter_output(i).Items.Add(str_sensor_parameter(15) & k)
        Next k
        ' A stored stage is reused only when the row belongs to the selected function, is not 32
        ' and fits the list. A stored 2 selects entry 3, and anything else falls back to entry 0,
        ' unchanged.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel And ui_func_output(g_ui_output_index, i) <> 32 And _
            ui_func_output(g_ui_output_index, i) + 1 < Cmb_parameter_output(i).Items.Count Then
            Cmb_parameter_output(i).SelectedIndex = ui_func_output(g_ui_output_index, i) + 1
        Else
            Cmb_parameter_output(i).SelectedIndex = 0
        End If
        GroupBox1.Controls.Add(Lb_parameter_output(i))
        GroupBox1.Controls.Add(Cmb_parameter_output(i))

        'Number of fan stages: index + 1 is stored
        i = 3
        Lb_parameter_output(i) = New Label
        Lb_parameter_output(i).Name = i.ToString
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 52)
        Lb_parameter_output(i).Size = New Size(185, 20)

        Cmb_parameter_output(i) = New ComboBox
        Cmb_parameter_output(i).Name = i.ToString
        Cmb_parameter_output(i).Text = i.ToString
        Cmb_parameter_output(i).Location = New Point(200, 50)
        Cmb_parameter_output(i).Size = New Size(100, 20)
        Cmb_parameter_output(i).DropDownStyle = ComboBoxStyle.DropDownList
        For k = 1 To 3
            Cmb_parameter_output(i).Items.Add(k.ToString)
        Next k
        ' Stored counts 1 to 3 select entries 0 to 2. Otherwise functions 110, 111 and 112 default
        ' to 1, 2 and 3 stages (111 selects entry 1, "2"), and any other function defaults to 3.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel And ui_func_output(g_ui_output_index, i) >= 1 And _
            ui_func_output(g_ui_output_index, i) <= 3 Then
            Cmb_parameter_output(i).SelectedIndex = ui_func_output(g_ui_output_index, i) - 1
        ElseIf g_ui_output_sel >= 110 And g_ui_output_sel <= 112 Then
            ' 110/111/112 take 1/2/3 digital outputs.
            Cmb_parameter_output(i).SelectedIndex = g_ui_output_sel - 110
        Else
            Cmb_parameter_output(i).SelectedIndex = 2
        End If
        GroupBox1.Controls.Add(Lb_parameter_output(i))
        GroupBox1.Controls.Add(Cmb_parameter_output(i))

        'Switch values stage 1 to 3 [%], stored unscaled
        For i = 4 To 6
            Lb_parameter_output(i) = New Label
            Lb_parameter_output(i).Name = i.ToString
            Lb_parameter_output(i).Text = str_sensor_parameter(i)
            ' Rows step by 25 pixels from i - 2, so stages 1 to 3 (i = 4 to 6) sit at y 75, 100
            ' and 125, below the two combo rows at 25 and 50.
            Lb_parameter_output(i).Location = New Point(15, 27 + 25 * (i - 2))
            Lb_parameter_output(i).Size = New Size(185, 20)

            f_window_parameter(i)
            NUUPDO_parameter_sensor(i).Location = New Point(200, 25 + 25 * (i - 2))
            ' Bounds are set before Value. A stored value outside 0 to 100 makes the assignment
            ' raise an error that On Error Resume Next skips, leaving the control's previous
            ' value.
            NUUPDO_parameter_sensor(i).Minimum = 0
            NUUPDO_parameter_sensor(i).Maximum = 100
            NUUPDO_parameter_sensor(i).Increment = 1
            NUUPDO_parameter_sensor(i).DecimalPlaces = 0
            If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i)
            Else
                ' A row that holds another function gets defaults of 25, 50 and 75 percent for
                ' stages 1 to 3.
                NUUPDO_parameter_sensor(i).Value = 25 * (i - 3)
            End If
            GroupBox1.Controls.Add(Lb_parameter_output(i))
            GroupBox1.Controls.Add(NUUPDO_parameter_sensor(i))
            ' Flags the slot so that the baseline loops here and in Apply read its up-down.
            ui_check_output_exist(i) = True
        Next i

        'Stage on-duration [s], stored raw
        i = 10
        Lb_parameter_output(i) = New Label
        Lb_parameter_output(i).Name = i.ToString
        Lb_parameter_output(i).Text = str_sensor_parameter(i)
        Lb_parameter_output(i).Location = New Point(15, 27)
        Lb_parameter_output(i).Size = New Size(185, 20)

        f_window_parameter(i)
        ' The on-duration goes into GroupBox5, so it reuses the top position 25 without
        ' overlapping the GroupBox1 rows.
        NUUPDO_parameter_sensor(i).Location = New Point(200, 25)
        NUUPDO_parameter_sensor(i).Minimum = 0
        ' The range 0 to 255 fits one byte per value, and the default is 5 when the row is not for
        ' this function.
        NUUPDO_parameter_sensor(i).Maximum = 255
        NUUPDO_parameter_sensor(i).Increment = 1
        NUUPDO_parameter_sensor(i).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(i).Value = ui_func_output(g_ui_output_index, i)
        Else
            NUUPDO_parameter_sensor(i).Value = 5
        End If
        GroupBox5.Controls.Add(Lb_parameter_output(i))
        GroupBox5.Controls.Add(NUUPDO_parameter_sensor(i))
        ui_check_output_exist(i) = True

        ' Records the loaded values as the baseline in ui_check_output; Apply repeats this step
        ' after fo_state.
        For i = 0 To 24
            If ui_check_output_exist(i) = True Then
                ui_check_output(i) = NUUPDO_parameter_sensor(i).Value
                NUUPDO_parameter_sensor(i).ForeColor = Color.Black
            End If
        Next i
    End Function

    Function f_para_sensor_tab() As Integer
        On Error Resume Next
        Dim i As Integer
        ' Only header labels 0 to 3 are placed in GroupBox2.
        f_window_sensor_lbl(0)
        For i = 0 To 3
            Me.GroupBox2.Controls.Add(Lb_sensor(i))
        Next i
        ' f_window_sensor(i) is called first for each of the 15 rows, and the Add calls then place
        ' that row's controls in GroupBox2.
        For i = 0 To 14
            f_window_sensor(i)
            Me.GroupBox2.Controls.Add(Lb_channel(i))
            Me.GroupBox2.Controls.Add(Cb_func_sensor(i))        'function OFF sensor active
            ToolTip1.SetToolTip(Cb_func_sensor(i), str_tooltip(5))
            Me.GroupBox2.Controls.Add(Cmb_typ_sensor(i))        'sensor typ
            ToolTip1.SetToolTip(Cmb_typ_sensor(i), str_tooltip(4))
            Me.GroupBox2.Controls.Add(Lb_sensorID(i))           'sensor ID
            Me.GroupBox2.Controls.Add(Bt_learn_sensor(i))
            ToolTip1.SetToolTip(Bt_learn_sensor(i), str_tooltip(1))
            Me.GroupBox2.Controls.Add(Bt_delete_sensor(i))
            ToolTip1.SetToolTip(Bt_delete_sensor(i), str_tooltip(6))
            Me.GroupBox2.Controls.Add(Bt_info_sensor(i))
            ToolTip1.SetToolTip(Bt_info_sensor(i), str_tooltip(7))
        Next i
        ' Filled in a separate pass once every row's controls are in place.
        For i = 0 To 14
            Call f_set_sensor(i)
        Next i

        ' Each output has its own column in ui_func_sensor starting at 6, so output index 4 reads
        ' column 10. The box is ticked only when that column holds the selected function code, and
        ' 0 and 255 never count as a match.
        For i = 0 To 14
            If g_ui_output_sel = ui_func_sensor(i, g_ui_output_index + 6) And _
                ui_func_sensor(i, g_ui_output_index + 6) <> 0 And _
                ui_func_sensor(i, g_ui_output_index + 6) <> 255 Then
                Cb_func_sensor(i).Checked = True
            Else
                Cb_func_sensor(i).Checked = False
            End If
        Next i
    End Function
    Function f_set_sensor(ByVal Index As Integer) As Integer
        On Error Resume Next
        Dim i As Integer
        ' A row with ID FFFFFFFF or no ID offers only device entries 0 to 2, while a row with an
        ' ID offers every non-empty name among entries 0 to 255. Names are added one by one, so
        ' list positions can differ from str_cmb_device indices when some names are empty.
        If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
            For i = 0 To 2  'L 0-2
                If Len(str_cmb_device(i)) > 0 And i <> 122 Then
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                End If
            Next i
        Else
            For i = 0 To 255
                If Len(str_cmb_device(i)) > 0 Then
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                End If
            Next i
        End If
        ' Column 14 holds the row's device type as an index into str_cmb_device.
        Dim index_cmb As Integer = ui_func_sensor(Index, 14)

        Lb_sensorID(Index).Text = ui_sensor_ID(Index)
        ' The selection is made by name, and any type other than entry 0 locks the combo.
        Cmb_typ_sensor(Index).Text = str_cmb_device(index_cmb)
        If Cmb_typ_sensor(Index).Text <> str_cmb_device(0) Then
            Cmb_typ_sensor(Index).Enabled = False
            Cmb_typ_sensor(Index).BackColor = Color.White
        End If

        ' Types above 2 other than 255 lock the function check box.
        If index_cmb > 2 And index_cmb <> 0 And index_cmb <> 255 Then
            Cb_func_sensor(Index).Enabled = False
        End If

        ' FFFFFFFF enables only learn, no ID disables all three buttons, and any other ID enables
        ' delete and info.
        If ui_sensor_ID(Index) = "FFFFFFFF" Then
            Bt_learn_sensor(Index).Enabled = True
            Bt_delete_sensor(Index).Enabled = False
            Bt_info_sensor(Index).Enabled = False
        ElseIf ui_sensor_ID(Index) = Nothing Then
            Bt_learn_sensor(Index).Enabled = False
            Bt_delete_sensor(Index).Enabled = False
            Bt_info_sensor(Index).Enabled = False
        Else
            Bt_learn_sensor(Index).Enabled = False
            Bt_delete_sensor(Index).Enabled = True
            Bt_info_sensor(Index).Enabled = True
        End If
    End Function
    Private Sub Cb_poll_output_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_poll_output.CheckedChanged
        ' Starts fo_main.Timer2 along with Timer1 and whitens only the value labels that the
        ' selected function shows.
        If Cb_poll_output.Checked = True Then
            fo_main.Timer2.Enabled = True
            Me.Timer1.Enabled = True
            Me.lbl_output_value.BackColor = Color.White
            If g_ui_output_sel = 111 Or g_ui_output_sel = 112 Then
                Me.lbl_output_value_2.BackColor = Color.White
            End If
            If g_ui_output_sel = 112 Then
                Me.lbl_output_value_3.BackColor = Color.White
            End If

        Else
            ' Every handler that unchecks the box ends up here, so this is where both timers are
            ' stopped.
            fo_main.Timer2.Enabled = False
            Me.Timer1.Enabled = False
            Me.lbl_output_value.BackColor = Color.FromKnownColor(KnownColor.Control)
            If g_ui_output_sel = 111 Or g_ui_output_sel = 112 Then
                Me.lbl_output_value_2.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
            If g_ui_output_sel = 112 Then
                Me.lbl_output_value_3.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If

        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next


        ' g_ui_state_info picks which label this tick updates, so with function 112 the three
        ' values refresh in turn over three ticks.
        If g_ui_state_info = 0 Then
            If g_ui_output_index < 4 Then
                ' Outputs 0 to 3 are divided by 25.5, mapping 0 to 255 onto 0 to 10 with one
                ' decimal; a raw 128 shows as 5.
                lbl_output_value.Text = Math.Round(g_ui_output_value(g_ui_output_index) / 25.5, 1)
            Else
                lbl_output_value.Text = Math.Round(g_ui_output_value(g_ui_output_index))
                ' Only 111 and 112 move on to the extra values; every other function stays in
                ' state 0 on each tick.
                If g_ui_output_sel = 111 Or g_ui_output_sel = 112 Then
                    g_ui_state_info = 1
                End If
            End If
        ElseIf g_ui_state_info = 1 Then
            ' State 1 reads the value one slot after the output and state 2 reads two slots after,
            ' so index 5 reads slots 6 and 7.
            lbl_output_value_2.Text = Math.Round(g_ui_output_value(g_ui_output_index + g_ui_state_info))
            If g_ui_output_sel = 112 Then
                g_ui_state_info = 2
            Else
                g_ui_state_info = 0
            End If
        ElseIf g_ui_state_info = 2 Then
            lbl_output_value_3.Text = Math.Round(g_ui_output_value(g_ui_output_index + g_ui_state_info))
            g_ui_state_info = 0
        End If
    End Sub

    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Any click on the tabs stops polling.
        Me.Cb_poll_output.Checked = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Black is the colour the baseline loops give a value that matches ui_check_output.
        NUUPDO_parameter_sensor(4).ForeColor = Color.Black
    End Sub
End Class
