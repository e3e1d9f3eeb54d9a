''' <summary>
''' Builds and wires up the rows of per-sensor controls: type combos, function checkboxes, read-only
''' ID boxes, delete, learn and info buttons, channel and header labels, and two arrays of numeric
''' parameter boxes. Each created control takes its array index as its Name, and every handler gets
''' its row back with CInt(Name), so the Name must stay numeric. The handlers are driven by shared
''' module-level state: g_ui_output_index and g_ui_output_sel pick which rules apply, and
''' g_ui_sensor_sel or g_ui_state_index are set just before a modal form is shown. ui_check_output
''' and ui_func_sensor hold per-sensor values that the controls are compared against or written
''' into. f_output_selected and f_sensor_selected map combo text back to positions in their string
''' tables.
''' </summary>
Module g_mo_func_output_sensor

    ''' <summary>
    ''' The per-row arrays hold 16 slots (0 to 15), but the checkbox and combo loops below visit
    ''' only rows 0 to 14.
    ''' </summary>
    Friend Cmb_typ_sensor(15) As ComboBox
    Friend Cmb_parameter_output(15) As ComboBox

    ''' <summary>
    ''' Each button's Name is its row index, which is how the shared click handlers know which
    ''' sensor was clicked.
    ''' </summary>
    Friend Bt_learn_sensor(15) As Button
    Friend Bt_delete_sensor(15) As Button
    Friend Bt_info_sensor(15) As Button

    Friend Lb_channel(15) As Label
    ''' <summary>
    ''' A read-only TextBox despite the Lb prefix; it shows ui_sensor_ID for the row.
    ''' </summary>
    Friend Lb_sensorID(15) As TextBox

    Friend Cb_func_sensor(15) As CheckBox
    ''' <summary>
    ''' The parameter and range boxes use a separate 0 to 25 index space, and Validating refers to
    ''' fixed slots such as 8, 10, 11, 12, 13 and 14.
    ''' </summary>
    Friend NUUPDO_parameter_sensor(25) As NumericUpDown
    Friend Lb_parameter_output(25) As Label
    Friend NUUPDO_parameter_range(25) As NumericUpDown
    Friend Lb_parameter_range(25) As Label
    ''' <summary>
    ''' Header labels; only slots 0 to 7 are created, by f_window_sensor_lbl.
    ''' </summary>
    Friend Lb_sensor(30) As Label

    '--------------- GroupBox Sensor ----------------------------------
    Function f_window_parameter(ByVal index As Integer) As Integer

        ' Creates the parameter box for slot index with its Name set to the index, so both
        ' attached handlers can find the slot again. No location is set and the box is not added
        ' to any container here, so it only appears once it is placed in a parent's Controls
        ' collection.
        On Error Resume Next

        NUUPDO_parameter_sensor(index) = New NumericUpDown
        NUUPDO_parameter_sensor(index).Name = CStr(index)
        NUUPDO_parameter_sensor(index).Size = New Size(60, 20)
        NUUPDO_parameter_sensor(index).RightToLeft = Windows.Forms.RightToLeft.Inherit
        NUUPDO_parameter_sensor(index).BackColor = Color.White
        AddHandler NUUPDO_parameter_sensor(index).Validating, AddressOf GroupBoxNUUPDO_parameter_sensor_Validating
        AddHandler NUUPDO_parameter_sensor(index).ValueChanged, AddressOf GroupBoxNUUPDO_parameter_sensor_ValueChanged
    End Function

    Function f_window_parameter_range(ByVal index As Integer) As Integer

        On Error Resume Next

        ' Same construction as f_window_parameter, but for the range array and its own Validating
        ' and ValueChanged handlers.
        NUUPDO_parameter_range(index) = New NumericUpDown
        NUUPDO_parameter_range(index).Name = CStr(index)
        NUUPDO_parameter_range(index).Size = New Size(60, 20)
        NUUPDO_parameter_range(index).RightToLeft = Windows.Forms.RightToLeft.Inherit
        NUUPDO_parameter_range(index).BackColor = Color.White
        AddHandler NUUPDO_parameter_range(index).Validating, AddressOf GroupBoxNUUPDO_parameter_range_Validating
        AddHandler NUUPDO_parameter_range(index).ValueChanged, AddressOf NUUPDO_parameter_range_ValueChanged

    End Function

    Private Sub GroupBoxNUUPDO_parameter_range_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim sender_ui As NumericUpDown
        Dim index_ui As Integer

        ' The cast and CInt run before On Error Resume Next takes effect, so they depend on the
        ' Name that f_window_parameter_range assigned.
        sender_ui = DirectCast(sender, NumericUpDown)
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        With NUUPDO_parameter_range(index_ui)

            ' Keeps Value within Minimum and Maximum, then writes Text from Value so the displayed
            ' text matches the committed value.
            If .Value > .Maximum Then

                .Value = .Maximum
            End If
            If .Value < .Minimum Then

                .Value = .Minimum
            End If

            .Text = (.Value.ToString)
        End With
    End Sub

    Private Sub NUUPDO_parameter_range_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As NumericUpDown
        Dim index_ui As Integer

        sender_ui = DirectCast(sender, NumericUpDown)
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        ' A range box and a parameter box with the same slot number are both compared against the
        ' same ui_check_output entry. For example, if ui_check_output(3) is 20 and the box shows
        ' 21, the text turns red; setting it back to 20 turns it black.
        If NUUPDO_parameter_range(index_ui).Value <> ui_check_output(index_ui) Then

            NUUPDO_parameter_range(index_ui).ForeColor = Color.Red
        Else
            NUUPDO_parameter_range(index_ui).ForeColor = Color.Black
        End If

    End Sub

    Private Sub GroupBoxNUUPDO_parameter_sensor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As NumericUpDown
        Dim index_ui As Integer

        sender_ui = DirectCast(sender, NumericUpDown)
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        ' Red marks a value that differs from ui_check_output for this slot and black marks one
        ' that matches. Programmatic Value changes made in the Validating handler below also raise
        ' this event and recolor the box.
        If NUUPDO_parameter_sensor(index_ui).Value <> ui_check_output(index_ui) Then

            NUUPDO_parameter_sensor(index_ui).ForeColor = Color.Red
        Else
            NUUPDO_parameter_sensor(index_ui).ForeColor = Color.Black
        End If

    End Sub

    Private Sub GroupBoxNUUPDO_parameter_sensor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim sender_ui As NumericUpDown
        Dim index_ui As Integer

        sender_ui = DirectCast(sender, NumericUpDown)
        ' As in the range handler, the index comes from the Name, before error trapping is
        ' switched on.
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        With NUUPDO_parameter_sensor(index_ui)

            If .Value > .Maximum Then

                .Value = .Maximum
            End If
            If .Value < .Minimum Then

                .Value = .Minimum
            End If

            .Text = (.Value.ToString)
        End With

        ' After the single-box clamp, g_ui_output_sel decides which slots are kept in order
        ' relative to each other. Only the listed slots trigger this, and values of 30 to 59 and
        ' of 150 or more (other than 151) get no cross-slot checks.
        If g_ui_output_sel = 151 Then
            If index_ui = 12 Or index_ui = 11 Then
                ' For 151, slot 12 may equal slot 11 but is never left below it.
                If NUUPDO_parameter_sensor(12).Value < NUUPDO_parameter_sensor(11).Value Then
                    NUUPDO_parameter_sensor(12).Value = NUUPDO_parameter_sensor(11).Value
                End If
            End If
        Else
            If g_ui_output_sel < 30 Then
                If index_ui = 14 Or index_ui = 13 Or index_ui = 12 Or index_ui = 11 Then

                    ' The steps run in order, and each one sees the results of the steps before
                    ' it. Example: with 11=20, 12=15, 13=18 and 14=30, slot 12 becomes 21, then 13
                    ' (18 is at or below 20) becomes 20, then 14 (30 is at or above 21) becomes
                    ' 21. The final values are 11=20, 12=21, 13=20, 14=21.
                    If NUUPDO_parameter_sensor(12).Value <= NUUPDO_parameter_sensor(11).Value Then
                        ' If 11 plus 1 exceeds Maximum, the NumericUpDown setter throws, and On
                        ' Error Resume Next skips the assignment, leaving slot 12 unchanged.
                        NUUPDO_parameter_sensor(12).Value = NUUPDO_parameter_sensor(11).Value + 1
                    End If

                    If NUUPDO_parameter_sensor(14).Value <= NUUPDO_parameter_sensor(13).Value Then
                        NUUPDO_parameter_sensor(14).Value = NUUPDO_parameter_sensor(13).Value + 1
                    End If

                    If NUUPDO_parameter_sensor(13).Value <= NUUPDO_parameter_sensor(11).Value Then
                        NUUPDO_parameter_sensor(13).Value = NUUPDO_parameter_sensor(11).Value
                    End If

                    ' Slot 13 has to stay below slot 12; when it reaches or passes 12 it drops
                    ' back to slot 11's value, not to 12 minus 1.
                    If NUUPDO_parameter_sensor(13).Value >= NUUPDO_parameter_sensor(12).Value Then
                        NUUPDO_parameter_sensor(13).Value = NUUPDO_parameter_sensor(11).Value
                    End If

                    If NUUPDO_parameter_sensor(14).Value >= NUUPDO_parameter_sensor(12).Value Then
                        NUUPDO_parameter_sensor(14).Value = NUUPDO_parameter_sensor(12).Value
                    End If

                    ' When slot 14 is at or below slot 11, it is set to slot 12's value, which the
                    ' first step has already placed above 11.
                    If NUUPDO_parameter_sensor(14).Value <= NUUPDO_parameter_sensor(11).Value Then
                        NUUPDO_parameter_sensor(14).Value = NUUPDO_parameter_sensor(12).Value
                    End If
                End If
            ElseIf g_ui_output_sel >= 60 And g_ui_output_sel < 150 Then
                If index_ui = 11 Or index_ui = 10 Then

                    ' Slot 11 is kept strictly above slot 10, and slot 8 is then held between
                    ' them. Example: 10=5, 11=5, 8=9 gives 11=6, and then 8 is cut down to 6.
                    If NUUPDO_parameter_sensor(11).Value <= NUUPDO_parameter_sensor(10).Value Then
                        NUUPDO_parameter_sensor(11).Value = NUUPDO_parameter_sensor(10).Value + 1
                    End If

                    If NUUPDO_parameter_sensor(8).Value < NUUPDO_parameter_sensor(10).Value Then
                        NUUPDO_parameter_sensor(8).Value = NUUPDO_parameter_sensor(10).Value
                    End If

                    If NUUPDO_parameter_sensor(8).Value > NUUPDO_parameter_sensor(11).Value Then
                        NUUPDO_parameter_sensor(8).Value = NUUPDO_parameter_sensor(11).Value
                    End If
                End If

                ' Editing slot 8 alone only re-clamps it between slots 10 and 11, without moving
                ' either bound.
                If index_ui = 8 Then

                    If NUUPDO_parameter_sensor(8).Value < NUUPDO_parameter_sensor(10).Value Then
                        NUUPDO_parameter_sensor(8).Value = NUUPDO_parameter_sensor(10).Value
                    End If

                    If NUUPDO_parameter_sensor(8).Value > NUUPDO_parameter_sensor(11).Value Then
                        NUUPDO_parameter_sensor(8).Value = NUUPDO_parameter_sensor(11).Value
                    End If
                End If
            End If
        End If
    End Sub

    Function f_window_sensor_lbl(ByVal index As Integer) As Integer

        On Error Resume Next

        ' The index argument is not used; all eight header labels are built on every call, from
        ' str_sensor 0 to 7, on the fixed header line at y=22. Their x positions roughly line up
        ' with the row controls that f_window_sensor creates.
        Lb_sensor(0) = New Label
        Lb_sensor(0).Name = CStr(0)
        Lb_sensor(0).Text = str_sensor(0)
        Lb_sensor(0).Location = New Point(2, 22)
        Lb_sensor(0).Size = New Size(49, 20)

        Lb_sensor(1) = New Label
        Lb_sensor(1).Name = CStr(1)
        Lb_sensor(1).Text = str_sensor(1)
        Lb_sensor(1).Location = New Point(48, 22)
        Lb_sensor(1).Size = New Size(80, 20)

        Lb_sensor(2) = New Label
        Lb_sensor(2).Name = CStr(2)
        Lb_sensor(2).Text = str_sensor(2)
        Lb_sensor(2).Location = New Point(195, 22)
        Lb_sensor(2).Size = New Size(100, 20)

        Lb_sensor(3) = New Label
        Lb_sensor(3).Name = CStr(3)
        Lb_sensor(3).Text = str_sensor(3)
        Lb_sensor(3).Location = New Point(405, 22)
        Lb_sensor(3).Size = New Size(100, 20)

        Lb_sensor(4) = New Label
        Lb_sensor(4).Name = CStr(4)
        Lb_sensor(4).Text = str_sensor(4)
        Lb_sensor(4).Location = New Point(515, 22)
        Lb_sensor(4).Size = New Size(45, 28)

        Lb_sensor(5) = New Label
        Lb_sensor(5).Name = CStr(5)
        Lb_sensor(5).Text = str_sensor(5)
        Lb_sensor(5).Location = New Point(560, 22)
        Lb_sensor(5).Size = New Size(45, 28)

        Lb_sensor(6) = New Label
        Lb_sensor(6).Name = CStr(6)
        Lb_sensor(6).Text = str_sensor(6)
        Lb_sensor(6).Location = New Point(605, 22)
        Lb_sensor(6).Size = New Size(45, 28)

        Lb_sensor(7) = New Label
        Lb_sensor(7).Name = CStr(7)
        Lb_sensor(7).Text = str_sensor(7)
        Lb_sensor(7).Location = New Point(650, 22)
        Lb_sensor(7).Size = New Size(45, 28)


    End Function

    Function f_window_sensor(ByVal index As Integer) As Integer

        On Error Resume Next

        ' Every row is offset by index times 27 pixels from y=50, with the channel number drawn 2
        ' pixels lower. For example, row 3 sits at y=131 and its label at y=133; the label shows
        ' index+1, so channels count from 1.
        Lb_channel(index) = New Label
        Lb_channel(index).Name = CStr(index)
        Lb_channel(index).Text = CStr(index + 1)
        Lb_channel(index).Location = New Point(15, 52 + (index * 27))
        Lb_channel(index).Size = New Size(20, 20)


        Cmb_typ_sensor(index) = New ComboBox
        Cmb_typ_sensor(index).Name = CStr(index)
        Cmb_typ_sensor(index).Text = CStr(index)
        Cmb_typ_sensor(index).Location = New Point(80, 50 + (index * 27))
        Cmb_typ_sensor(index).Size = New Size(300, 20)
        ' DropDownList limits the combo to its Items, which f_set_sensor_row fills by way of the
        ' per-output forms.
        Cmb_typ_sensor(index).DropDownStyle = ComboBoxStyle.DropDownList
        AddHandler Cmb_typ_sensor(index).SelectedIndexChanged, AddressOf GroupBoxCmb_typ_sensor_SelectedIndexChanged

        Cb_func_sensor(index) = New CheckBox
        Cb_func_sensor(index).Name = CStr(index)
        Cb_func_sensor(index).Text = CStr(index)
        Cb_func_sensor(index).Location = New Point(50, 50 + (index * 27))
        Cb_func_sensor(index).Size = New Size(20, 20)
        AddHandler Cb_func_sensor(index).CheckedChanged, AddressOf GroupBoxCb_func_sensor_CheckedChanged


        Lb_sensorID(index) = New TextBox
        Lb_sensorID(index).Name = CStr(index)
        Lb_sensorID(index).ReadOnly = True
        Lb_sensorID(index).Text = ui_sensor_ID(index)
        Lb_sensorID(index).BorderStyle = BorderStyle.Fixed3D
        Lb_sensorID(index).BackColor = Color.LightGray
        Lb_sensorID(index).Location = New Point(385, 50 + (index * 27))
        Lb_sensorID(index).Size = New Size(100, 20)

        ' The delete, learn and info buttons sit 25 and 24 pixels apart, starting at x=490 and
        ' right of the ID box at x=385.
        Bt_delete_sensor(index) = New Button
        Bt_delete_sensor(index).Name = CStr(index)
        Bt_delete_sensor(index).Location = New Point(490, 50 + (index * 27))
        Bt_delete_sensor(index).Size = New Size(21, 21)
        Bt_delete_sensor(index).AutoSize = True
        AddHandler Bt_delete_sensor(index).Click, AddressOf GroupBoxBt_delete_sensor_Click
        Bt_delete_sensor(index).Image = New Bitmap(My.Resources.DELETE2)

        Bt_learn_sensor(index) = New Button
        Bt_learn_sensor(index).Name = CStr(index)
        Bt_learn_sensor(index).Location = New Point(515, 50 + (index * 27))
        Bt_learn_sensor(index).Size = New Size(21, 21)
        Bt_learn_sensor(index).AutoSize = True
        AddHandler Bt_learn_sensor(index).Click, AddressOf GroupBoxBt_learn_sensor_Click
        Bt_learn_sensor(index).Image = New Bitmap(My.Resources.speichern101)

        Bt_info_sensor(index) = New Button
        Bt_info_sensor(index).Name = CStr(index)
        Bt_info_sensor(index).Location = New Point(540, 50 + (index * 27))
        Bt_info_sensor(index).Size = New Size(21, 21)
        Bt_info_sensor(index).AutoSize = True
        AddHandler Bt_info_sensor(index).Click, AddressOf GroupBoxBt_info_sensor_Click

        ' g_ui_Data_failure values 0, 1 and 3 pick the info image; any other value leaves the
        ' button without one.
        If g_ui_Data_failure(index) = 0 Then

            Bt_info_sensor(index).Image = New Bitmap(My.Resources.info2)
        ElseIf g_ui_Data_failure(index) = 1 Then

            Bt_info_sensor(index).Image = New Bitmap(My.Resources.info3)
        ElseIf g_ui_Data_failure(index) = 3 Then

            Bt_info_sensor(index).Image = New Bitmap(My.Resources.info4)
        End If

    End Function

    '--- Zeile des Sensors g_ui_sensor_sel im offenen Ausgangsfenster neu aufbauen ----------
    Function f_set_sensor_row() As Integer

        ' Rebuilds the type list for row g_ui_sensor_sel. The list is always cleared first, and if
        ' no range below matches, the combo is left empty.
        On Error Resume Next

        Cmb_typ_sensor(g_ui_sensor_sel).Items.Clear()

        ' The chosen f_set_sensor depends on both the output index and g_ui_output_sel. With
        ' g_ui_output_index below 4, the ranges are 1-19, 20-29, 30-59 and 60-89. Otherwise they
        ' are 110-119, 90-149, 150-179 and 180-209.
        If (g_ui_output_index < 4) Then

            If (g_ui_output_sel > 0 And g_ui_output_sel < 20) Then
                fo_sensor.f_set_sensor(g_ui_sensor_sel)
            ElseIf (g_ui_output_sel > 19 And g_ui_output_sel < 30) Then
                fo_fan.f_set_sensor(g_ui_sensor_sel)
            Else

                If (g_ui_output_sel > 29 And g_ui_output_sel < 60) Then
                    fo_switch.f_set_sensor(g_ui_sensor_sel)
                Else

                    If (g_ui_output_sel > 59 And g_ui_output_sel < 90) Then
                        fo_thermostat.f_set_sensor(g_ui_sensor_sel)
                    End If

                End If

            End If

        Else

            ' The 110-119 test comes before the wider 90-149 test, so a value of 115 goes to
            ' fo_fan rather than fo_thermostat.
            If (g_ui_output_sel > 109 And g_ui_output_sel < 120) Then
                fo_fan.f_set_sensor(g_ui_sensor_sel)
            ElseIf (g_ui_output_sel > 89 And g_ui_output_sel < 150) Then
                fo_thermostat.f_set_sensor(g_ui_sensor_sel)
            Else

                If (g_ui_output_sel > 149 And g_ui_output_sel < 180) Then
                    fo_digital.f_set_sensor(g_ui_sensor_sel)
                Else

                    If (g_ui_output_sel > 179 And g_ui_output_sel < 210) Then
                        fo_switch.f_set_sensor(g_ui_sensor_sel)
                    End If

                End If

            End If

        End If

    End Function

    Private Sub GroupBoxBt_learn_sensor_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As Button
        Dim index_ui As Integer

        sender_ui = DirectCast(sender, Button)
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        ' Any SelectedIndex other than 0 opens the learn dialog, including -1 when nothing is
        ' selected. Index 0 instead shows fo_state with state 6.
        If Cmb_typ_sensor(index_ui).SelectedIndex <> 0 Then

            ' g_ui_sensor_sel is set before ShowDialog, so it holds this row's index while the
            ' modal form is open.
            g_ui_sensor_sel = index_ui
            fo_learn.ShowDialog()
        Else
            g_ui_state_index = 6
            fo_state.ShowDialog()
        End If

    End Sub

    Private Sub GroupBoxBt_info_sensor_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As Button
        Dim index_ui As Integer

        sender_ui = DirectCast(sender, Button)
        index_ui = CInt(sender_ui.Name)

        ' This handler has no error trapping, so an exception from the cast, CInt or the dialog
        ' propagates to the caller.
        g_ui_state_info = 1
        g_ui_sensor_sel = index_ui
        fo_info.ShowDialog()
        fo_info.Close()
    End Sub

    Private Sub GroupBoxBt_delete_sensor_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As Button
        Dim index_ui As Integer
        Dim index_cnt As Integer
        Dim rc_Loop As Integer

        sender_ui = DirectCast(sender, Button)
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        ' Checks columns 6 to 13 of ui_func_sensor for this sensor, skipping the column that
        ' belongs to the current output (g_ui_output_index + 6). Values 0 and 255 count as empty.
        ' Example: output 2 and sensor 4 skip column 8, and if ui_func_sensor(4, 10) is 3, rc_Loop
        ' becomes 1.
        For index_cnt = 0 To 7
            If Not g_ui_output_index = index_cnt Then
                If ui_func_sensor(index_ui, (index_cnt + 6)) > 0 And ui_func_sensor(index_ui, (index_cnt + 6)) < 255 Then ' weitere Funktionen
                    rc_Loop = 1
                End If
            End If
        Next

        ' rc_Loop is a local Integer that starts at 0, so the delete dialog opens only when no
        ' other column held a value from 1 to 254. Otherwise fo_state is shown with state 9.
        If rc_Loop = 0 Then

            g_ui_sensor_sel = index_ui
            fo_delete.ShowDialog()
            fo_delete.Close()
        Else
            g_ui_state_index = 9
            fo_state.ShowDialog()
            fo_state.Close()
        End If

    End Sub

    Private Sub GroupBoxCmb_typ_sensor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As ComboBox
        Dim index_ui As Integer
        Dim rc_Latch As Boolean
        Dim index_cnt As Integer

        sender_ui = DirectCast(sender, ComboBox)
        index_ui = CInt(sender_ui.Name)

        ' Unlike the other handlers, any error here jumps to end_ and abandons the rest of the
        ' update.
        On Error GoTo end_

        rc_Latch = False

        ' Each block below keeps at most one checked function checkbox among the qualifying rows.
        ' A row qualifies when its SelectedIndex is 1 to 6, or, in the T3 blocks, when its text
        ' equals str_cmb_device(200). The g_ui_output_sel ranges of the blocks do not overlap, so
        ' at most one block runs per event and rc_Latch is still False when it starts.
        If g_ui_output_index < 4 Then

            If g_ui_output_sel > 19 And g_ui_output_sel < 30 Then

                If Cmb_typ_sensor(index_ui).SelectedIndex > 0 And Cmb_typ_sensor(index_ui).SelectedIndex < 7 And Cmb_typ_sensor(index_ui).SelectedIndex <> 255 Then

                    rc_Latch = True
                End If

                For index_cnt = 0 To 14

                    If rc_Latch Then

                        If Cmb_typ_sensor(index_cnt).SelectedIndex > 0 And Cmb_typ_sensor(index_cnt).SelectedIndex < 7 And Cmb_typ_sensor(index_cnt).SelectedIndex <> 255 Then

                            ' When the changed row is checked, every qualifying row is disabled
                            ' and every other one unchecked. When it is unchecked, they are all
                            ' enabled again. Example: rows 2 and 5 both at index 3 and row 2
                            ' checked gives row 5 unchecked and disabled.
                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If
                Next
                ' The loop also disabled the changed row itself, so this re-enables it to let the
                ' user clear the check later.
                Cb_func_sensor(index_ui).Enabled = True
            End If

            ' Mid takes characters 23 and 24 of the description string. If the string is shorter,
            ' Mid returns a shorter or empty string, so the test fails and the T3 rule is skipped.
            If Mid(FT_EEPROM_Description, 23, 2) = ("T3") Then

                If g_ui_output_sel > 29 And g_ui_output_sel < 60 Then

                    If Cmb_typ_sensor(index_ui).Text = str_cmb_device(200) Then

                        rc_Latch = True
                    End If
                    For index_cnt = 0 To 14
                        If rc_Latch Then
                            If Cmb_typ_sensor(index_cnt).Text = str_cmb_device(200) Then

                                If Cb_func_sensor(index_ui).Checked Then

                                    Cb_func_sensor(index_cnt).Enabled = False
                                    If Not index_ui = index_cnt Then
                                        Cb_func_sensor(index_cnt).Checked = False
                                    End If
                                Else
                                    Cb_func_sensor(index_cnt).Enabled = True
                                End If
                            End If
                        End If

                    Next
                    Cb_func_sensor(index_ui).Enabled = True

                End If
            End If

            If g_ui_output_sel > 59 And g_ui_output_sel < 90 Then

                If Cmb_typ_sensor(index_ui).SelectedIndex > 0 And Cmb_typ_sensor(index_ui).SelectedIndex < 7 And Cmb_typ_sensor(index_ui).SelectedIndex <> 255 Then

                    rc_Latch = True
                End If

                For index_cnt = 0 To 14

                    If rc_Latch Then

                        If Cmb_typ_sensor(index_cnt).SelectedIndex > 0 And Cmb_typ_sensor(index_cnt).SelectedIndex < 7 And Cmb_typ_sensor(index_cnt).SelectedIndex <> 255 Then

                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If

                Next
                Cb_func_sensor(index_ui).Enabled = True

            End If

        Else

            If g_ui_output_sel > 89 And g_ui_output_sel < 150 Then

                If Cmb_typ_sensor(index_ui).SelectedIndex > 0 And Cmb_typ_sensor(index_ui).SelectedIndex < 7 And Cmb_typ_sensor(index_ui).SelectedIndex <> 255 Then

                    rc_Latch = True
                End If

                For index_cnt = 0 To 14

                    If rc_Latch Then

                        If Cmb_typ_sensor(index_cnt).SelectedIndex > 0 And Cmb_typ_sensor(index_cnt).SelectedIndex < 7 And Cmb_typ_sensor(index_cnt).SelectedIndex <> 255 Then

                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If

                Next
                Cb_func_sensor(index_ui).Enabled = True

            End If

            If Mid(FT_EEPROM_Description, 23, 2) = ("T3") Then

                ' For an output index of 4 or more, the T3 rule applies only when g_ui_output_sel
                ' is 182 or 183.
                If g_ui_output_sel > 181 And g_ui_output_sel < 184 Then

                    If Cmb_typ_sensor(index_ui).Text = str_cmb_device(200) Then

                        rc_Latch = True
                    End If
                    For index_cnt = 0 To 14
                        If rc_Latch Then
                            If Cmb_typ_sensor(index_cnt).Text = str_cmb_device(200) Then

                                If Cb_func_sensor(index_ui).Checked Then

                                    Cb_func_sensor(index_cnt).Enabled = False
                                    If Not index_ui = index_cnt Then
                                        Cb_func_sensor(index_cnt).Checked = False
                                    End If
                                Else
                                    Cb_func_sensor(index_cnt).Enabled = True
                                End If
                            End If
                        End If

                    Next
                    Cb_func_sensor(index_ui).Enabled = True

                End If
            End If

        End If

' Reached both by normal flow and by the error jump, so both paths leave the same way.
end_:

    End Sub

    ''' <summary>
    ''' Applies the same one-checked-per-group rule as the combo handler, but when a checkbox
    ''' changes. Setting Checked = False on another row raises that row's CheckedChanged, so this
    ''' handler can run nested for that row before the outer loop goes on.
    ''' </summary>
    Private Sub GroupBoxCb_func_sensor_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim sender_ui As CheckBox
        Dim index_ui As Integer
        Dim rc_Latch As Boolean
        Dim index_cnt As Integer

        sender_ui = DirectCast(sender, CheckBox)
        index_ui = CInt(sender_ui.Name)

        On Error Resume Next

        rc_Latch = False

        If g_ui_output_index < 4 Then

            If g_ui_output_sel > 19 And g_ui_output_sel < 30 Then

                If Cmb_typ_sensor(index_ui).SelectedIndex > 0 And Cmb_typ_sensor(index_ui).SelectedIndex < 7 And Cmb_typ_sensor(index_ui).SelectedIndex <> 255 Then

                    rc_Latch = True
                End If

                For index_cnt = 0 To 14

                    If rc_Latch Then

                        If Cmb_typ_sensor(index_cnt).SelectedIndex > 0 And Cmb_typ_sensor(index_cnt).SelectedIndex < 7 And Cmb_typ_sensor(index_cnt).SelectedIndex <> 255 Then

                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If
                Next
                Cb_func_sensor(index_ui).Enabled = True
            End If

            If Mid(FT_EEPROM_Description, 23, 2) = ("T3") Then

                If g_ui_output_sel > 29 And g_ui_output_sel < 60 Then

                    If Cmb_typ_sensor(index_ui).Text = str_cmb_device(200) Then

                        rc_Latch = True
                    End If
                    For index_cnt = 0 To 14
                        If rc_Latch Then
                            If Cmb_typ_sensor(index_cnt).Text = str_cmb_device(200) Then

                                If Cb_func_sensor(index_ui).Checked Then

                                    Cb_func_sensor(index_cnt).Enabled = False
                                    If Not index_ui = index_cnt Then
                                        Cb_func_sensor(index_cnt).Checked = False
                                    End If
                                Else
                                    Cb_func_sensor(index_cnt).Enabled = True
                                End If
                            End If
                        End If

                    Next
                    Cb_func_sensor(index_ui).Enabled = True

                End If
            End If

            If g_ui_output_sel > 59 And g_ui_output_sel < 90 Then


                If Cmb_typ_sensor(index_ui).SelectedIndex > 0 And Cmb_typ_sensor(index_ui).SelectedIndex < 7 And Cmb_typ_sensor(index_ui).SelectedIndex <> 255 Then

                    rc_Latch = True
                End If

                For index_cnt = 0 To 14

                    If rc_Latch Then

                        If Cmb_typ_sensor(index_cnt).SelectedIndex > 0 And Cmb_typ_sensor(index_cnt).SelectedIndex < 7 And Cmb_typ_sensor(index_cnt).SelectedIndex <> 255 Then

                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If

                Next
                Cb_func_sensor(index_ui).Enabled = True

            End If
        Else

            If g_ui_output_sel > 89 And g_ui_output_sel < 150 Then

                If Cmb_typ_sensor(index_ui).SelectedIndex > 0 And Cmb_typ_sensor(index_ui).SelectedIndex < 7 And Cmb_typ_sensor(index_ui).SelectedIndex <> 255 Then

                    rc_Latch = True
                End If

                For index_cnt = 0 To 14

                    If rc_Latch Then

                        If Cmb_typ_sensor(index_cnt).SelectedIndex > 0 And Cmb_typ_sensor(index_cnt).SelectedIndex < 7 And Cmb_typ_sensor(index_cnt).SelectedIndex <> 255 Then

                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If

                Next
                Cb_func_sensor(index_ui).Enabled = True

            End If
        End If

        ' This T3 block sits outside the output-index test, so it is checked for any
        ' g_ui_output_index. Because 182-183 does not overlap the ranges above, it still runs
        ' alone.
        If Mid(FT_EEPROM_Description, 23, 2) = ("T3") Then

            If g_ui_output_sel > 181 And g_ui_output_sel < 184 Then

                If Cmb_typ_sensor(index_ui).Text = str_cmb_device(200) Then

                    rc_Latch = True
                End If
                For index_cnt = 0 To 14
                    If rc_Latch Then
                        If Cmb_typ_sensor(index_cnt).Text = str_cmb_device(200) Then

                            If Cb_func_sensor(index_ui).Checked Then

                                Cb_func_sensor(index_cnt).Enabled = False
                                If Not index_ui = index_cnt Then
                                    Cb_func_sensor(index_cnt).Checked = False
                                End If
                            Else
                                Cb_func_sensor(index_cnt).Enabled = True
                            End If
                        End If
                    End If

                Next
                Cb_func_sensor(index_ui).Enabled = True

            End If
        End If

    End Sub

    ''' <summary>
    ''' Maps the output combo text back to its position in str_Cmb_func_output. The first 4 output
    ''' indices search entries 0 to 89, and the others search 90 to 255. The first match wins; with
    ''' no match the Function returns the Integer default 0, which looks the same as a match at
    ''' entry 0. Example: output 5 whose text equals entry 120 returns 120.
    ''' </summary>
    Function f_output_selected(ByVal Index As Integer) As Integer

        On Error Resume Next

        Dim index_ui As Integer

        If Index < 4 Then

            For index_ui = 0 To 89

                If g_mo_func_main.Cmb_func_output(Index).Text = str_Cmb_func_output(index_ui) Then

                    Return index_ui

                End If
            Next
        Else

            For index_ui = 90 To 255

                If g_mo_func_main.Cmb_func_output(Index).Text = str_Cmb_func_output(index_ui) Then

                    Return index_ui

                End If
            Next

        End If
    End Function

    ''' <summary>
    ''' Finds the first str_cmb_device entry equal to the row's combo text and records it in column
    ''' 14 of ui_func_sensor. For recognised ranges it also sets column 0 to 5, 6 or 7 and column 5
    ''' to 0 or 1, then returns the index.
    ''' </summary>
    Function f_sensor_selected(ByVal Index As Integer) As Integer

        Dim index_cnt As Integer

        On Error Resume Next

        For index_cnt = 0 To 255

            If Cmb_typ_sensor(Index).Text = str_cmb_device(index_cnt) Then

                ' Column 14 is written before the range tests. If a match falls outside every
                ' range (such as 0, 96-119 or 210 and above), the loop goes on to later
                ' duplicates, and the function returns 0 with column 14 holding the last such
                ' match.
                ui_func_sensor(Index, 14) = index_cnt

                ' Column 5 is 1 only for entries 1 to 29 and 60 to 89. Entries 92, 94, 95, 121-122
                ' and 150-179 get 5 in column 0; entries 120 and 180 get 6; every other accepted
                ' range gets 7.
                If index_cnt > 0 And index_cnt < 30 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 1 'invert

                    Return index_cnt
                ElseIf index_cnt >= 30 And index_cnt < 60 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt >= 60 And index_cnt < 90 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 1 'invert

                    Return index_cnt
                ElseIf index_cnt >= 90 And index_cnt <= 91 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 92 Then

                    ' Example: text matching entry 92 leaves (Index, 14) = 92, (Index, 0) = 5 and
                    ' (Index, 5) = 0, and the function returns 92.
                    ui_func_sensor(Index, 0) = 5
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 93 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 94 Then

                    ui_func_sensor(Index, 0) = 5
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 95 Then

                    ui_func_sensor(Index, 0) = 5
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 120 Then

                    ui_func_sensor(Index, 0) = 6
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt >= 121 And index_cnt <= 122 Then

                    ui_func_sensor(Index, 0) = 5
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt >= 150 And index_cnt < 180 Then

                    ui_func_sensor(Index, 0) = 5
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 180 Then

                    ui_func_sensor(Index, 0) = 6
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt = 181 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                ElseIf index_cnt >= 200 And index_cnt < 210 Then

                    ui_func_sensor(Index, 0) = 7
                    ui_func_sensor(Index, 5) = 0 'invert

                    Return index_cnt
                End If
            End If
        Next

    End Function



End Module
