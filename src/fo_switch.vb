''' <summary>
''' Sets up one switch-type output function in a dialog. It builds parameter boxes for the chosen
''' function, fills a 15-row sensor table and can poll the live output value. On load,
''' f_para_output_tab reads ui_func_output for the output at g_ui_output_index and turns the stored
''' bytes into display units when slot 0 already holds g_ui_output_sel; otherwise it uses fixed
''' defaults. f_para_sensor_tab and f_set_sensor fill the sensor rows from ui_sensor_ID and
''' ui_func_sensor, and f_set_parameter_output_fo_switch encodes the boxes back into the same slots.
''' Building, saving, polling and control removal all branch on g_ui_output_index and
''' g_ui_output_sel, so both must stay unchanged from load to close. OK, Apply, Cancel, closing and
''' tab clicks all switch polling off first.
''' </summary>
Public Class fo_switch
    ''' <summary>
    ''' Stops polling so no timer runs during the fo_state dialogs, then runs fo_state twice: first
    ''' with g_ui_state_index 1 and g_ui_state_Dialog 3, then with 0 and 1. ShowDialog blocks, so
    ''' the second run starts only after the first closes, and the form closes with OK only after
    ''' both.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Cb_poll_output.Checked = False
        g_ui_state_index = 1
        g_ui_state_Dialog = 3
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the same two fo_state passes as OK, but keeps the form open and then snapshots the
    ''' boxes. On Error Resume Next lets a failing step fall through to the next one instead of
    ''' stopping the handler.
    ''' </summary>
    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_Button.Click
        On Error Resume Next
        Cb_poll_output.Checked = False
        g_ui_state_index = 1
        g_ui_state_Dialog = 3
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()

        ' Only channels flagged in ui_check_output_exist have a box for the current function. Each
        ' one's value goes into ui_check_output and its text turns black, the same snapshot
        ' f_para_output_tab takes right after loading.
        For i As Integer = 0 To 24
            If ui_check_output_exist(i) = True Then
                ui_check_output(i) = NUUPDO_parameter_sensor(i).Value
                NUUPDO_parameter_sensor(i).ForeColor = Color.Black
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes without the fo_state passes and without touching ui_func_output. Polling is switched
    ''' off first so both timers stop.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Cb_poll_output.Checked = False
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Detaches the controls that loading added to the group boxes. The tests mirror those in
    ''' f_para_output_tab, so g_ui_output_index and g_ui_output_sel must still hold their load-time
    ''' values, otherwise a different set is removed. On Error Resume Next keeps one failing removal
    ''' from stopping the rest.
    ''' </summary>
    Private Sub fo_switch_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Cb_poll_output.Checked = False

        ' Covers sensor rows 0 to 14, the same rows f_para_sensor_tab adds to GroupBox2.
        For i As Integer = 0 To 14
            GroupBox2.Controls.Remove(Cb_func_sensor(i))
            GroupBox2.Controls.Remove(Lb_channel(i))
            GroupBox2.Controls.Remove(Cmb_typ_sensor(i))
            GroupBox2.Controls.Remove(Lb_sensorID(i))
            GroupBox2.Controls.Remove(Bt_info_sensor(i))
            GroupBox2.Controls.Remove(Lb_sensor(i))
        Next

        ' The branch for index below 4 only knows functions 30 and 31; the other branch knows 200,
        ' 201 and 180 to 183, as in f_para_output_tab.
        If g_ui_output_index < 4 Then

            'Function 30 31
            If g_ui_output_sel = 30 Or g_ui_output_sel = 31 Then
                ' Channels 7 and 8 were placed in GroupBox5 and all others in GroupBox4, so each
                ' is removed from the group box it was added to.
                Dim i As Integer = 5
                GroupBox4.Controls.Remove(Lb_parameter_output(i))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 9
                GroupBox4.Controls.Remove(Lb_parameter_output(i))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 10
                GroupBox4.Controls.Remove(Lb_parameter_output(i))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 11
                GroupBox4.Controls.Remove(Lb_parameter_output(i))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 13
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 14
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 16
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 7
                GroupBox5.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 8
                GroupBox5.Controls.Remove(NUUPDO_parameter_sensor(i))
            End If
        Else
            'Function 200 201
            If g_ui_output_sel = 200 Or g_ui_output_sel = 201 Then
                Dim i As Integer = 9
                GroupBox4.Controls.Remove(Lb_parameter_output(i))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                i = 5
                GroupBox4.Controls.Remove(Lb_parameter_output(i))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
            Else
                'Function 180
                If g_ui_output_sel = 180 Then
                    Dim i As Integer = 5
                    GroupBox4.Controls.Remove(Lb_parameter_output(i))
                    GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(i))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs f_language(7) before the build steps, then builds the parameter boxes, then fills the
    ''' sensor table, and finally sets the caption from str_Cmb_func_output.
    ''' </summary>
    Private Sub fo_switch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        f_language(7)

        f_para_output_tab()

        f_para_sensor_tab()

        ' Outputs 4 and up are numbered from 1 again under a separate caption text. Index 2 gives
        ' str_text(11) followed by 3, and index 5 gives str_text(12) followed by 2.
        If g_ui_output_index < 4 Then
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(11) & " " & (g_ui_output_index + 1).ToString
        Else
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(12) & " " & (g_ui_output_index + 1 - 4).ToString
        End If

    End Sub

    ''' <summary>
    ''' Builds a label and numeric box for each parameter channel of the selected function and
    ''' places them by row. When slot 0 of ui_func_output for this output equals g_ui_output_sel, it
    ''' decodes the stored value; otherwise it uses a fixed default. Channel numbers are slot
    ''' numbers in ui_func_output, and two-byte channels also use the next slot. Each built channel
    ''' is flagged in ui_check_output_exist for the final loop and for Apply. Returns 0; a failed
    ''' step, such as a value outside a box's range, is skipped, and that box keeps the value it
    ''' had.
    ''' </summary>
    Function f_para_output_tab() As Integer
        On Error Resume Next
        Dim ui_channel As Integer

        ' Clears every flag first, so boxes left from a different function are not counted as
        ' built.
        For i As Integer = 0 To 24
            ui_check_output_exist(i) = False
        Next

        ' Parameter boxes for outputs below index 4 exist only for functions 30 and 31; any other
        ' function there builds nothing and shows no unit.
        If g_ui_output_index < 4 Then

            'Function 30 31
            If g_ui_output_sel = 30 Or g_ui_output_sel = 31 Then
                ' Function 30 uses the Button images with Label2, and 31 the Wippe images with
                ' Label3.
                lbl_unit.Text = "V"
                If g_ui_output_sel = 30 Then
                    pic_2.Image = New Bitmap(My.Resources.Button1)
                    pic_3.Image = New Bitmap(My.Resources.Button2)
                    Label2.Visible = True
                    Label3.Visible = False
                Else
                    pic_2.Image = New Bitmap(My.Resources.Wippe1)
                    pic_3.Image = New Bitmap(My.Resources.Wippe2)
                    Label3.Visible = True
                    Label2.Visible = False
                End If

                ' Mid is 1-based, so this compares characters 23 and 24 of FT_EEPROM_Description;
                ' on a shorter string Mid returns an empty string and the test fails. Channels 5,
                ' 12, 14 and 16 are built only when these characters are T3.
                If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                    ui_channel = 5
                    Lb_parameter_output(ui_channel) = New Label
                    Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                    Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                    Lb_parameter_output(ui_channel).Location = New Point(15, 127)        '30 31
                    Lb_parameter_output(ui_channel).Size = New Size(185, 20)             '30 31
                    f_window_parameter(ui_channel)
                    NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 125)          '30 31
                    NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                    ' 65279 is 255 × 255 + 254, the largest value whose two saved bytes both stay
                    ' within 0 to 255: the high byte is Int(65279 / 255) = 255 and the low byte is
                    ' 65279 − 65025 = 254.
                    NUUPDO_parameter_sensor(ui_channel).Maximum = 65279
                    NUUPDO_parameter_sensor(ui_channel).Increment = 1
                    NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                    If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                        ' Rejoins two bytes with a factor of 255, matching the save side: low 235
                        ' and high 3 give 235 + 765 = 1000.
                        NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 0
                    End If
                    GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                    GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                    ui_check_output_exist(ui_channel) = True
                End If

                ' Channel 9 is always built for 30 and 31, on the top row of GroupBox4; the rows
                ' step down by 25 pixels.
                ui_channel = 9
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 27)         '30 31
                Lb_parameter_output(ui_channel).Size = New Size(185, 20)             '30 31
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 25)           '30 31
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                ' The value is stored in tenths, so 25.5 saves as 255, the largest single-slot
                ' value; a stored 20 shows as 2.0, which is also the default.
                NUUPDO_parameter_sensor(ui_channel).Maximum = 25.5
                NUUPDO_parameter_sensor(ui_channel).Increment = 0.1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 1
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) / 10
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 2
                End If
                GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True


                ui_channel = 10
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 52)        '30 31
                Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '30 31
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 50)          '30 31
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                ' Percent scale: a stored 255 shows as Math.Round(255 / 2.55) = 100 and a stored
                ' 13 shows as 5; saving multiplies by 2.55.
                NUUPDO_parameter_sensor(ui_channel).Maximum = 100
                NUUPDO_parameter_sensor(ui_channel).Increment = 1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    NUUPDO_parameter_sensor(ui_channel).Value = Math.Round(ui_func_output(g_ui_output_index, ui_channel) / 2.55, 0)
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 5
                End If
                GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True

                ' Uses the same tenths scale as channel 9, so the default 0.3 saves as 3.
                ui_channel = 11
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 77)        '30 31
                Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '30 31
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 75)          '30 31
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                NUUPDO_parameter_sensor(ui_channel).Maximum = 25.5
                NUUPDO_parameter_sensor(ui_channel).Increment = 0.1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 1
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) / 10
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 0.3
                End If
                GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True

                ' Channels 12, 14 and 16 each take two slots (12 and 13, 14 and 15, 16 and 17) and
                ' exist only with T3.
                If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                    ui_channel = 12
                    Lb_parameter_output(ui_channel) = New Label
                    Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                    Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                    Lb_parameter_output(ui_channel).Location = New Point(15, 102)        '30 31
                    Lb_parameter_output(ui_channel).Size = New Size(170, 20)             '30 31
                    f_window_parameter(ui_channel)
                    NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 100)          '30 31
                    NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                    ' The maximum 510 saves as low byte 0 and high byte Int(510 / 255) = 2.
                    NUUPDO_parameter_sensor(ui_channel).Maximum = 510
                    NUUPDO_parameter_sensor(ui_channel).Increment = 1
                    NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                    GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                    GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                    ui_check_output_exist(ui_channel) = True
                    If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                        NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 100
                    End If

                    ui_channel = 14
                    Lb_parameter_output(ui_channel) = New Label
                    Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                    Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                    Lb_parameter_output(ui_channel).Location = New Point(15, 152)        '30 31
                    Lb_parameter_output(ui_channel).Size = New Size(185, 20)             '30 31
                    f_window_parameter(ui_channel)
                    NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 150)          '30 31
                    NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                    NUUPDO_parameter_sensor(ui_channel).Maximum = 510
                    NUUPDO_parameter_sensor(ui_channel).Increment = 1
                    NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                    GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                    GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                    ui_check_output_exist(ui_channel) = True
                    If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                        NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 100
                    End If

                    ' Channel 16 gets no label of its own; its box sits at x 260, on the same row
                    ' as channel 14. Its maximum 1000 saves as low 235 and high 3.
                    ui_channel = 16
                    f_window_parameter(ui_channel)
                    NUUPDO_parameter_sensor(ui_channel).Location = New Point(260, 150)          '30 31
                    NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                    NUUPDO_parameter_sensor(ui_channel).Maximum = 1000
                    NUUPDO_parameter_sensor(ui_channel).Increment = 1
                    NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                    GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                    ui_check_output_exist(ui_channel) = True
                    If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                        NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 1000
                    End If
                End If

                ' Channels 7 and 8 go into GroupBox5 in volts and are saved as volts × 25.5, so
                ' 10.0 V is stored as 255.
                ui_channel = 7
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 52)        '30 31
                Lb_parameter_output(ui_channel).Size = New Size(150, 20)            '30 31
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(185, 50)          '30 31
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                NUUPDO_parameter_sensor(ui_channel).Maximum = 10
                NUUPDO_parameter_sensor(ui_channel).Increment = 0.1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 1
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    ' Stored values above 255 show as 0. Otherwise value / 25.5 gives volts with
                    ' one decimal, so 51 shows 2.0 and 255 shows 10.0, as saved.
                    If ui_func_output(g_ui_output_index, ui_channel) > 255 Then
                        NUUPDO_parameter_sensor(ui_channel).Value = 0
                    Else
                        If 10 >= (ui_func_output(g_ui_output_index, ui_channel) / 25.5) Then
                            NUUPDO_parameter_sensor(ui_channel).Value = Math.Round(ui_func_output(g_ui_output_index, ui_channel) / 25.5, 1)
                        Else
                            NUUPDO_parameter_sensor(ui_channel).Value = 0
                        End If
                    End If
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 0
                End If
                GroupBox5.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox5.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True

                ui_channel = 8
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 77)        '30 31
                Lb_parameter_output(ui_channel).Size = New Size(150, 20)            '30 31
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(185, 75)          '30 31
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                NUUPDO_parameter_sensor(ui_channel).Maximum = 10
                NUUPDO_parameter_sensor(ui_channel).Increment = 0.1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 1
                ' Unlike channel 7, a stored value over 10 V here clamps to the 10 V maximum
                ' instead of 0. With no matching function, the default is also 10.
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    If 10 >= (ui_func_output(g_ui_output_index, ui_channel) / 25.5) Then
                        NUUPDO_parameter_sensor(ui_channel).Value = Math.Round(ui_func_output(g_ui_output_index, ui_channel) / 25.5, 1)
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 10
                    End If
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 10
                End If
                GroupBox5.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox5.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True
            End If
            'Function 30 31
        Else
            'Function 200 201
            lbl_unit.Text = " "
            ' Functions 200 and 201 build the same two rows: channel 9 in tenths on row one and
            ' the two-byte channel 5 on row two, defaulting to 2.0 and 100. lbl_unit is blanked
            ' here, and polling later fills it with DO labels.
            If g_ui_output_sel = 200 Then
                pic_2.Image = New Bitmap(My.Resources.Wippe1)
                pic_3.Image = New Bitmap(My.Resources.Wippe2)
                Label3.Visible = True
                Label2.Visible = False

                ui_channel = 9
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 27)         '200 201
                Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '200 201
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 25)           '200 
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                NUUPDO_parameter_sensor(ui_channel).Maximum = 25.5
                NUUPDO_parameter_sensor(ui_channel).Increment = 0.1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 1
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) / 10
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 2
                End If
                GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True

                ui_channel = 5
                Lb_parameter_output(ui_channel) = New Label
                Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                Lb_parameter_output(ui_channel).Location = New Point(15, 52)        '200 201
                Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '200 201
                f_window_parameter(ui_channel)
                NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 50)          '200 201
                NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                NUUPDO_parameter_sensor(ui_channel).Maximum = 65279
                NUUPDO_parameter_sensor(ui_channel).Increment = 1
                NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                    NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                Else
                    NUUPDO_parameter_sensor(ui_channel).Value = 100
                End If
                GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                ui_check_output_exist(ui_channel) = True
            Else
                ' Function 201 builds exactly what 200 builds; the two differ only in what
                ' f_set_parameter_output_fo_switch writes to slot 12.
                If g_ui_output_sel = 201 Then
                    pic_2.Image = New Bitmap(My.Resources.Wippe1)
                    pic_3.Image = New Bitmap(My.Resources.Wippe2)
                    Label3.Visible = True
                    Label2.Visible = False

                    ui_channel = 9
                    Lb_parameter_output(ui_channel) = New Label
                    Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                    Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                    Lb_parameter_output(ui_channel).Location = New Point(15, 27)         '200 201
                    Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '200 201
                    f_window_parameter(ui_channel)
                    NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 25)           '200 
                    NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                    NUUPDO_parameter_sensor(ui_channel).Maximum = 25.5
                    NUUPDO_parameter_sensor(ui_channel).Increment = 0.1
                    NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 1
                    If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                        NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) / 10
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 2
                    End If
                    GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                    GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                    ui_check_output_exist(ui_channel) = True

                    ui_channel = 5
                    Lb_parameter_output(ui_channel) = New Label
                    Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                    Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                    Lb_parameter_output(ui_channel).Location = New Point(15, 52)        '200 201
                    Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '200 201
                    f_window_parameter(ui_channel)
                    NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 50)          '200 201
                    NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                    NUUPDO_parameter_sensor(ui_channel).Maximum = 65279
                    NUUPDO_parameter_sensor(ui_channel).Increment = 1
                    NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                    If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                        NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                    Else
                        NUUPDO_parameter_sensor(ui_channel).Value = 100
                    End If
                    GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                    GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                    ui_check_output_exist(ui_channel) = True
                    'Function 201
                Else
                    'Function 180
                    If g_ui_output_sel = 180 Then
                        ' Function 180 builds only channel 5 plus the switch-function combo, whose
                        ' index is kept in slot 1.
                        pic_2.Image = New Bitmap(My.Resources.Button1)
                        pic_3.Image = New Bitmap(My.Resources.Button2)
                        Label2.Visible = True
                        Label3.Visible = False

                        ui_channel = 5
                        Lb_parameter_output(ui_channel) = New Label
                        Lb_parameter_output(ui_channel).Name = ui_channel.ToString
                        Lb_parameter_output(ui_channel).Text = str_sensor_parameter(ui_channel)
                        Lb_parameter_output(ui_channel).Location = New Point(15, 52)        '180
                        Lb_parameter_output(ui_channel).Size = New Size(185, 20)            '180
                        f_window_parameter(ui_channel)
                        NUUPDO_parameter_sensor(ui_channel).Location = New Point(200, 50)          '180
                        NUUPDO_parameter_sensor(ui_channel).Minimum = 0
                        NUUPDO_parameter_sensor(ui_channel).Maximum = 65279
                        NUUPDO_parameter_sensor(ui_channel).Increment = 1
                        NUUPDO_parameter_sensor(ui_channel).DecimalPlaces = 0
                        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                            NUUPDO_parameter_sensor(ui_channel).Value = ui_func_output(g_ui_output_index, ui_channel) + ui_func_output(g_ui_output_index, ui_channel + 1) * 255
                        Else
                            NUUPDO_parameter_sensor(ui_channel).Value = 100
                        End If
                        GroupBox4.Controls.Add(Lb_parameter_output(ui_channel))
                        GroupBox4.Controls.Add(NUUPDO_parameter_sensor(ui_channel))
                        ui_check_output_exist(ui_channel) = True

                        ' Channel 5's box is built before SelectedIndex is set, because setting it
                        ' can raise Cmb_select_func_switch_SelectedIndexChanged, which enables or
                        ' disables that box. If the stored index is one the combo lacks, the
                        ' assignment throws and is skipped.
                        ui_channel = 1
                        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                            Cmb_select_func_switch.SelectedIndex = ui_func_output(g_ui_output_index, ui_channel)
                        Else
                            Cmb_select_func_switch.SelectedIndex = 0
                        End If
                        Cmb_select_func_switch.Visible = True
                        lbl_func_switch.Visible = True
                        'Function 180
                    Else
                        ' Functions 181, 182 and 183 only set the images and labels. No parameter
                        ' box is built for them, so nothing is flagged.
                        If g_ui_output_sel = 181 Then
                            pic_2.Image = New Bitmap(My.Resources.Wippe1)
                            pic_3.Image = New Bitmap(My.Resources.Wippe2)
                            Label3.Visible = True
                            Label2.Visible = False
                        Else
                            If g_ui_output_sel = 182 Then
                                pic_2.Image = New Bitmap(My.Resources.Button1)
                                pic_3.Image = New Bitmap(My.Resources.Button2)
                                Label2.Visible = True
                                Label3.Visible = False
                            Else
                                If g_ui_output_sel = 183 Then
                                    pic_2.Image = New Bitmap(My.Resources.Wippe1)
                                    pic_3.Image = New Bitmap(My.Resources.Wippe2)
                                    Label3.Visible = True
                                    Label2.Visible = False
                                End If
                            End If
                        End If
                    End If
                    'function 181 183
                End If
            End If

        End If

        ' Records each built box's value as loaded in ui_check_output and sets its text black;
        ' Apply repeats this after the fo_state passes.
        For i As Integer = 0 To 24
            If ui_check_output_exist(i) = True Then
                ui_check_output(i) = NUUPDO_parameter_sensor(i).Value
                NUUPDO_parameter_sensor(i).ForeColor = Color.Black
            End If
        Next


        Return 0
    End Function

    ''' <summary>
    ''' Writes the boxes back into ui_func_output for the current output, the reverse of
    ''' f_para_output_tab. Slots 0 to 20 are zeroed first, so any slot the function does not write
    ''' ends as 0. Slot 0 gets the function number, which a later load compares against
    ''' g_ui_output_sel. It reads the boxes directly, so the controls built for the same
    ''' g_ui_output_sel must still be in place.
    ''' </summary>
    Function f_set_parameter_output_fo_switch() As Integer

        On Error Resume Next

        For i = 0 To 20
            ui_func_output(g_ui_output_index, i) = 0
        Next

        Dim ui_channel As Integer = 0
        ui_func_output(g_ui_output_index, ui_channel) = g_ui_output_sel

        Dim ui_sel_sensor As Integer = f_sensor_selected(g_ui_sensor_sel)


        ' The function number picks which boxes are read. 181, 182 and 183 match no branch, so
        ' only slot 0 is written for them.
        If g_ui_output_sel = 180 Then
            ui_channel = 1
            ' Slot 1 keeps the combo index unchanged, and loading reads it back as SelectedIndex.
            ui_func_output(g_ui_output_index, ui_channel) = Cmb_select_func_switch.SelectedIndex

            ui_channel = 5
            ' Splits the value into two bytes with a factor of 255. For 300 the high byte is
            ' Int(300 / 255) = 1 and the low byte is 300 − 255 = 45; loading rebuilds 45 + 1 × 255
            ' = 300.
            ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
            ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

        Else
            If g_ui_output_sel = 200 Then

                ui_channel = 5
                ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
                ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

                ui_channel = 9
                ' Saves in tenths, so 2.0 is written as 20.
                ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 10
            Else
                'function 201
                If g_ui_output_sel = 201 Then
                    ui_channel = 5
                    ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
                    ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

                    ui_channel = 9
                    ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 10


                    ui_channel = 12
                    ' Function 201 also sets slot 12 to 1. For 200 the clearing loop leaves it 0,
                    ' which is the only stored difference between the two.
                    ui_func_output(g_ui_output_index, ui_channel) = 1

                Else
                    'function 30 31
                    If g_ui_output_sel = 30 Or g_ui_output_sel = 31 Then
                        ' Every 30 and 31 channel is written here, including 5, 12, 14 and 16,
                        ' which f_para_output_tab builds only with T3.
                        ui_channel = 5
                        ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
                        ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

                        ui_channel = 9
                        ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 10

                        ui_channel = 10
                        ' Percent × 2.55: 100 gives 255, and 5 gives 12.75 before it is stored.
                        ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 2.55

                        ui_channel = 11
                        ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 10

                        ui_channel = 12
                        ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
                        ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

                        ui_channel = 14
                        ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
                        ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

                        ui_channel = 16
                        ui_func_output(g_ui_output_index, ui_channel) = (NUUPDO_parameter_sensor(ui_channel).Value - Int(NUUPDO_parameter_sensor(ui_channel).Value / 255) * 255)
                        ui_func_output(g_ui_output_index, ui_channel + 1) = Int(NUUPDO_parameter_sensor(ui_channel).Value / 255)

                        ui_channel = 7
                        ' Volts × 25.5: 2.0 V gives 51 and 10.0 V gives 255, the inverse of the
                        ' division used when loading and polling.
                        ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 25.5

                        ui_channel = 8
                        ui_func_output(g_ui_output_index, ui_channel) = NUUPDO_parameter_sensor(ui_channel).Value * 25.5
                    End If
                    'function 30 31
                End If
                'function 201
            End If
        End If


    End Function

    ''' <summary>
    ''' Adds four header labels and 15 sensor rows to GroupBox2, each control with its tooltip. It
    ''' then fills every row through f_set_sensor and ticks the function box of each sensor assigned
    ''' to this output's function. f_window_sensor(i) is called before row i's controls are added.
    ''' Returns 0.
    ''' </summary>
    Function f_para_sensor_tab() As Integer
        On Error Resume Next

        f_window_sensor_lbl(0)

        For i As Integer = 0 To 3
            GroupBox2.Controls.Add(Lb_sensor(i))
        Next

        For i As Integer = 0 To 14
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
        Next

        'Sensor
        For i As Integer = 0 To 14
            f_set_sensor(i)
        Next

        For i As Integer = 0 To 14
            ' Column g_ui_output_index + 6 of ui_func_sensor is compared with the function number,
            ' so output 2 reads column 8. Only an exact match ticks the box, and 0 or 255 never
            ' tick it, even if g_ui_output_sel held one of them.
            If (g_ui_output_sel = ui_func_sensor(i, g_ui_output_index + 6)) And (Not (0 = ui_func_sensor(i, g_ui_output_index + 6)) And Not (255 = ui_func_sensor(i, g_ui_output_index + 6))) Then
                Cb_func_sensor(i).Checked = True
            Else
                Cb_func_sensor(i).Checked = False
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Sets up sensor row Index. It fills the type combo, shows the ID, locks the combo once a type
    ''' is stored, and enables the function box and the learn, delete and info buttons. These depend
    ''' on the type code in column 14 of ui_func_sensor and on the ID.
    ''' </summary>
    Function f_set_sensor(ByVal Index As Integer) As Integer
        On Error Resume Next

        Dim typ_sensor As Integer = ui_func_sensor(Index, 14)

        If 30 = g_ui_output_sel Then
            ' In VB an empty string compares equal to Nothing, so this branch covers the FFFFFFFF
            ' ID as well as an empty or missing one. Such rows get a short list: entry 0 plus the
            ' type range that suits the function. Rows with any other ID get every non-empty entry
            ' from 0 to 255.
            If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                ' For 30, 180 and 182 the short range is 152 to 155; for 31, 181, 183, 200 and 201
                ' it is 150 to 151.
                For i As Integer = 152 To 155
                    ' Len of an empty or missing entry is 0, so gaps in str_cmb_device are
                    ' skipped.
                    If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                Next
                If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(200))
                End If
            Else
                For i As Integer = 0 To 255
                    If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                Next
            End If
        Else
            If 31 = g_ui_output_sel Then
                If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                    For i As Integer = 150 To 151
                        If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                    Next

                    If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(200))
                    End If
                Else
                    For i As Integer = 0 To 255
                        If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                    Next
                End If
            Else
                If 180 = g_ui_output_sel Then
                    If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                        For i As Integer = 152 To 155
                            If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                        Next
                    Else
                        For i As Integer = 0 To 255
                            If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                        Next
                    End If
                Else
                    If 181 = g_ui_output_sel Then
                        If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                            For i As Integer = 150 To 151
                                If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                            Next
                        Else
                            For i As Integer = 0 To 255
                                If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                            Next
                        End If
                    Else
                        If 182 = g_ui_output_sel Then
                            If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                                For i As Integer = 152 To 155
                                    If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                Next
                            Else
                                For i As Integer = 0 To 255
                                    If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                Next
                            End If
                            ' For 182 and 183 the T3 entry is appended whichever list was built
                            ' above. For 30 and 31 it is appended only to the short list.
                            If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(200))
                            End If
                        Else
                            If 183 = g_ui_output_sel Then
                                If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                                    For i As Integer = 150 To 151
                                        If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                    Next
                                Else
                                    For i As Integer = 0 To 255
                                        If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                    Next
                                End If
                                If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
                                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(200))
                                End If
                            Else
                                If 200 = g_ui_output_sel Then
                                    If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                                        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                                        For i As Integer = 150 To 151
                                            If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                        Next
                                    Else
                                        For i As Integer = 0 To 255
                                            If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                        Next
                                    End If
                                Else
                                    If 201 = g_ui_output_sel Then
                                        If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                                            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                                            For i As Integer = 150 To 151
                                                If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                            Next
                                        Else
                                            For i As Integer = 0 To 255
                                                If Len(str_cmb_device(i)) > 0 Then Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                                            Next
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            End If
        End If

        Lb_sensorID(Index).Text = ui_sensor_ID(Index)

        ' The combo shows the name for the stored type code. Any name other than entry 0 means a
        ' type is set, so the combo is disabled and given a white background.
        Cmb_typ_sensor(Index).Text = str_cmb_device(ui_func_sensor(Index, 14))
        If Not (Cmb_typ_sensor(Index).Text = str_cmb_device(0)) Then
            Cmb_typ_sensor(Index).Enabled = False
            Cmb_typ_sensor(Index).BackColor = Color.White
        End If

        ' Disables the function box when the stored type does not suit the function. For 180, 182
        ' and 30 it stays enabled only for 152 to 155, 157 to 179 and 255; type 0 falls under the
        ' below-152 test and disables it. Type 153 keeps it enabled, and type 200 disables it.
        If 180 = g_ui_output_sel Or 182 = g_ui_output_sel Or 30 = g_ui_output_sel Then
            If typ_sensor = 156 Or typ_sensor < 152 Or (typ_sensor > 179 And Not (typ_sensor = 255) And Not (typ_sensor = 0)) Then   '180  182  30
                Cb_func_sensor(Index).Enabled = False
            End If
        Else
            ' For these five functions, only types 150, 151 and 255 leave the function box
            ' enabled.
            If 181 = g_ui_output_sel Or 183 = g_ui_output_sel Or 200 = g_ui_output_sel Or 201 = g_ui_output_sel Or 31 = g_ui_output_sel Then   '181 183 200 201 31
                If typ_sensor < 150 Or (typ_sensor > 151 And Not (typ_sensor = 255) And Not (typ_sensor = 0)) Then
                    Cb_func_sensor(Index).Enabled = False
                End If
            End If
        End If

        ' With T3, type 200 is enabled again for 30, 31, 182 and 183, undoing the disable above.
        ' For 180, 181, 200 and 201 it stays disabled.
        If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then
            If 30 = g_ui_output_sel Or 31 = g_ui_output_sel Or 182 = g_ui_output_sel Or 183 = g_ui_output_sel Then
                If typ_sensor = 200 Then
                    Cb_func_sensor(Index).Enabled = True
                End If
            End If
        End If

        ' An FFFFFFFF ID allows only learning, an empty or missing ID disables all three buttons,
        ' and any other ID allows delete and info but not learning.
        If ui_sensor_ID(Index) = "FFFFFFFF" Then
            Bt_learn_sensor(Index).Enabled = True
            Bt_delete_sensor(Index).Enabled = False
            Bt_info_sensor(Index).Enabled = False
        Else
            If ui_sensor_ID(Index) = Nothing Then
                Bt_learn_sensor(Index).Enabled = False
                Bt_delete_sensor(Index).Enabled = False
                Bt_info_sensor(Index).Enabled = False
            Else
                Bt_learn_sensor(Index).Enabled = False
                Bt_delete_sensor(Index).Enabled = True
                Bt_info_sensor(Index).Enabled = True
            End If
        End If

    End Function

    ''' <summary>
    ''' Checking starts fo_main.Timer2 and this form's Timer1 together, and unchecking stops both.
    ''' For 200 and 201 the second value label and both units are shown and named from the output
    ''' index: index 4 gives DO1 and DO2, and index 6 gives DO3 and DO4.
    ''' </summary>
    Private Sub Cb_poll_output_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cb_poll_output.CheckedChanged
        If Cb_poll_output.Checked Then
            fo_main.Timer2.Enabled = True
            Timer1.Enabled = True
            lbl_output_value.BackColor = Color.White
            If 200 = g_ui_output_sel Or 201 = g_ui_output_sel Then
                lbl_output_value_2.Visible = True
                lbl_output_value_2.BackColor = Color.White
                lbl_unit.Visible = True
                lbl_unit_2.Visible = True
                lbl_unit.Text = "DO" & (g_ui_output_index - 3).ToString
                lbl_unit_2.Text = "DO" & (g_ui_output_index - 2).ToString
            End If
        Else
            fo_main.Timer2.Enabled = False
            Timer1.Enabled = False
            ' Unchecking restores the system control colour but leaves the second label and the DO
            ' units visible.
            lbl_output_value.BackColor = Color.FromKnownColor(KnownColor.Control)
            If 200 = g_ui_output_sel Or 201 = g_ui_output_sel Then
                lbl_output_value_2.BackColor = Color.FromKnownColor(KnownColor.Control)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows g_ui_output_value for this output on each tick; Timer1 runs only while polling is
    ''' checked.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If g_ui_output_index < 4 Then
            If g_ui_output_sel = 30 Or g_ui_output_sel = 31 Then
                ' Shows the raw 0 to 255 value in volts, so 204 / 25.5 = 8.0, the same scale
                ' channels 7 and 8 use.
                lbl_output_value.Text = Math.Round(g_ui_output_value(g_ui_output_index) / 25.5, 1)
            End If
        Else
            If g_ui_output_sel = 200 Or g_ui_output_sel = 201 Then
                ' Functions 200 and 201 alternate through g_ui_state_info. A tick at 0 sets it to
                ' 1 and updates the first label from this output. The next tick updates the second
                ' label from the following output and sets it back to 0, so each label refreshes
                ' on every second tick.
                If g_ui_state_info = 0 Then
                    g_ui_state_info = 1
                    lbl_output_value.Text = g_ui_output_value(g_ui_output_index)
                Else
                    lbl_output_value_2.Text = g_ui_output_value(g_ui_output_index + g_ui_state_info)
                    g_ui_state_info = 0
                End If
            Else
                ' Other functions at index 4 and up show the raw value. Below index 4, a function
                ' other than 30 or 31 leaves the label as it is.
                lbl_output_value.Text = g_ui_output_value(g_ui_output_index)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only for function 180: index 0 disables channel 5's box, index 1 enables it, and any
    ''' other index leaves it as it is. f_para_output_tab sets the index during load, so this can
    ''' also run then.
    ''' </summary>
    Private Sub Cmb_select_func_switch_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_select_func_switch.SelectedIndexChanged
        If g_ui_output_sel = 180 Then
            If (Cmb_select_func_switch.SelectedIndex = 0) Then
                NUUPDO_parameter_sensor(5).Enabled = False
            Else
                If (Cmb_select_func_switch.SelectedIndex = 1) Then
                    NUUPDO_parameter_sensor(5).Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing tabs switches polling off, which stops both timers through
    ''' Cb_poll_output_CheckedChanged.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Cb_poll_output.Checked = False
    End Sub
End Class
