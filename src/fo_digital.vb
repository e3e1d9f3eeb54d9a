''' <summary>
''' Dialog for editing the parameters of one digital output, the one at g_ui_output_index with
''' function code g_ui_output_sel, and for showing the sensors linked to it. On load it builds
''' labels, drop-downs and spinners at runtime from the shared row ui_func_output(g_ui_output_index,
''' …) and fills 15 sensor rows from ui_sensor_ID and ui_func_sensor.
''' f_set_parameter_output_fo_digital writes the controls back into that row, splitting two-byte
''' values into a low part and a high part with base 255. Stored values are shown only when column 0
''' of the row already holds g_ui_output_sel; otherwise defaults appear. A poll checkbox drives a
''' live readout, and it is switched off before OK, Apply, closing or a tab click, and FormClosing
''' takes many of the runtime controls out of their group boxes again.
''' </summary>
Public Class fo_digital

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Makes sure polling is off; if the box was checked, Cb_poll_output_CheckedChanged
        ' disables both polling timers before the state dialogs run.
        Cb_poll_output.Checked = False
        ' fo_state is shown twice. ShowDialog blocks, so the second pair of state globals (index
        ' 0, dialog 1) is not set until the first run (index 1, dialog 5) has closed.
        g_ui_state_index = 1
        g_ui_state_Dialog = 5
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()


    End Sub

    ''' <summary>
    ''' Runs the same two fo_state passes as OK but keeps this form open, then takes the current
    ''' spinner values as the new baseline.
    ''' </summary>
    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_Button.Click
        Dim indexcheck As Integer
        ' With On Error Resume Next, a failing step is skipped and the remaining steps still run.
        On Error Resume Next

        Cb_poll_output.Checked = False

        g_ui_state_index = 1
        g_ui_state_Dialog = 5
        fo_state.ShowDialog()
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()
        '-----------------------------------------------------------------------------------

        For indexcheck = 0 To 24
            ' Only indices flagged by f_para_output_tab have spinners. Index 1 is a drop-down and
            ' is never flagged, so it is not part of this snapshot.
            If ui_check_output_exist(indexcheck) = True Then
                ui_check_output(indexcheck) = NUUPDO_parameter_sensor(indexcheck).Value
                NUUPDO_parameter_sensor(indexcheck).ForeColor = Color.Black
            End If
        Next

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub fo_digital_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer

        On Error Resume Next

        ' Stops Timer1 and fo_main.Timer2 so the live readout no longer updates once the form
        ' closes.
        Cb_poll_output.Checked = False

        ' Covers the 15 sensor rows that f_para_sensor_tab added to GroupBox2.
        For i = 0 To 14
            GroupBox2.Controls.Remove(Cb_func_sensor(i))
            GroupBox2.Controls.Remove(Lb_channel(i))
            GroupBox2.Controls.Remove(Cmb_typ_sensor(i))
            GroupBox2.Controls.Remove(Lb_sensorID(i))

            GroupBox2.Controls.Remove(Bt_info_sensor(i))
            GroupBox2.Controls.Remove(Lb_sensor(i))

        Next

        Dim indexoutput As Integer

        ' Indices 1 and 5 are always in GroupBox4, while 11 and 12 are there only for function
        ' 151. This mirrors where f_para_output_tab added them.
        indexoutput = 1
        GroupBox4.Controls.Remove(Lb_parameter_output(indexoutput))
        GroupBox4.Controls.Remove(Cmb_parameter_output(indexoutput))
        indexoutput = 5
        GroupBox4.Controls.Remove(Lb_parameter_output(indexoutput))
        GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(indexoutput))
        If g_ui_output_sel = 151 Then
            For indexoutput = 11 To 12
                GroupBox4.Controls.Remove(Lb_parameter_output(indexoutput))
                GroupBox4.Controls.Remove(NUUPDO_parameter_sensor(indexoutput))
            Next
        End If
    End Sub

    Private Sub fo_digital_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The language table is loaded before the output and sensor controls are built, because
        ' their labels and tooltips read str_ arrays.
        f_language(6)
        f_para_output_tab()

        f_para_sensor_tab()

        ' Outputs 0 to 3 use str_text(11) and count from 1. Higher outputs use str_text(12) and
        ' restart at 1; for example, g_ui_output_index 5 gives the number 2.
        If g_ui_output_index < 4 Then
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(11) & " " & (g_ui_output_index + 1).ToString
        Else
            Me.Text = str_Cmb_func_output(g_ui_output_sel) & " - " & str_text(12) & " " & (g_ui_output_index + 1 - 4).ToString
        End If


    End Sub

    ''' <summary>
    ''' Builds the output parameter controls, loads each control from the stored row or a default,
    ''' and flags in ui_check_output_exist which spinner indices are live.
    ''' </summary>
    Function f_para_output_tab() As Integer
        On Error Resume Next
        Dim index As Integer
        ' All flags start False, so only indices set True further down are snapshotted at the end
        ' and by Apply.
        For index = 0 To 24
            ui_check_output_exist(index) = False
        Next

        'Relay
        '-----------------------------------------------------------------------------------
        index = 1
        Lb_parameter_output(index) = New Label
        Lb_parameter_output(index).Name = (index.ToString)
        Lb_parameter_output(index).Text = str_sensor_parameter(index)
        Lb_parameter_output(index).Location = New Point(15, 27)
        Lb_parameter_output(index).Size = New Size(185, 20)

        Cmb_parameter_output(index) = New ComboBox
        Cmb_parameter_output(index).Name = (index.ToString)
        Cmb_parameter_output(index).Text = (index.ToString)
        Cmb_parameter_output(index).Location = New Point(200, 25)
        Cmb_parameter_output(index).Size = New Size(100, 20)
        Cmb_parameter_output(index).DropDownStyle = ComboBoxStyle.DropDownList
        Cmb_parameter_output(index).Items.Add(0)
        Cmb_parameter_output(index).Items.Add(1)
        ' The stored column is trusted only when column 0 matches the selected function. Otherwise
        ' the row belongs to another function and the default 0 is shown.
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            If ui_func_output(g_ui_output_index, index) = 1 Then
                Cmb_parameter_output(index).SelectedIndex = 1
            Else
                Cmb_parameter_output(index).SelectedIndex = 0
            End If
        Else
            Cmb_parameter_output(index).SelectedIndex = 0
        End If


        GroupBox4.Controls.Add(Lb_parameter_output(index))
        GroupBox4.Controls.Add(Cmb_parameter_output(index))

        'relay Timer
        '-----------------------------------------------------------------------------------
        index = 5
        Lb_parameter_output(index) = New Label
        Lb_parameter_output(index).Name = (index.ToString)
        Lb_parameter_output(index).Text = str_sensor_parameter(index)
        Lb_parameter_output(index).Location = New Point(15, 52)
        Lb_parameter_output(index).Size = New Size(185, 20)

        ' f_window_parameter(index) is called before the spinner at the same index is positioned
        ' and ranged.
        f_window_parameter(index)
        NUUPDO_parameter_sensor(index).Location = New Point(200, 50)
        NUUPDO_parameter_sensor(index).Minimum = 0
        ' 65279 = 254 + 255 * 255, the largest value whose high part still fits one byte.
        NUUPDO_parameter_sensor(index).Maximum = 65279
        NUUPDO_parameter_sensor(index).Increment = 1
        NUUPDO_parameter_sensor(index).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            ' Columns 5 and 6 are a low and a high part in base 255. For example, low 10 and high
            ' 2 show 10 + 255 * 2 = 520.
            NUUPDO_parameter_sensor(index).Value = ui_func_output(g_ui_output_index, index) + 255 * ui_func_output(g_ui_output_index, index + 1)
        Else
            NUUPDO_parameter_sensor(index).Value = 0
        End If

        GroupBox4.Controls.Add(Lb_parameter_output(index))
        GroupBox4.Controls.Add(NUUPDO_parameter_sensor(index))

        ui_check_output_exist(index) = True


        ' Mid is 1-based, so this compares characters 19 to 21 of the description. Index 7 and its
        ' columns 7 and 8 exist only when they read "3.1".
        If "3.1" = Mid(FT_EEPROM_Description, 19, 3) Then


            'relay Timer
            '-----------------------------------------------------------------------------------
            index = 7

            Lb_parameter_output(index) = New Label
            Lb_parameter_output(index).Name = (index.ToString)
            Lb_parameter_output(index).Text = str_sensor_parameter(index)
            Lb_parameter_output(index).Location = New Point(15, 77)
            Lb_parameter_output(index).Size = New Size(185, 20)

            f_window_parameter(index)
            NUUPDO_parameter_sensor(index).Location = New Point(200, 75)
            NUUPDO_parameter_sensor(index).Minimum = 0
            NUUPDO_parameter_sensor(index).Maximum = 65279
            NUUPDO_parameter_sensor(index).Increment = 1
            NUUPDO_parameter_sensor(index).DecimalPlaces = 0
            If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                NUUPDO_parameter_sensor(index).Value = ui_func_output(g_ui_output_index, index) + 255 * ui_func_output(g_ui_output_index, index + 1)
            Else
                NUUPDO_parameter_sensor(index).Value = 0
            End If

            GroupBox4.Controls.Add(Lb_parameter_output(index))
            GroupBox4.Controls.Add(NUUPDO_parameter_sensor(index))

            ui_check_output_exist(index) = True

        End If

        ' Indices 11 and 12 are built for every output, but they are added to GroupBox4 and
        ' flagged only in the function 151 block below.
        index = 11
        Lb_parameter_output(index) = New Label
        Lb_parameter_output(index).Name = (index.ToString)
        Lb_parameter_output(index).Text = str_sensor_parameter(index)
        Lb_parameter_output(index).Location = New Point(15, 102)
        Lb_parameter_output(index).Size = New Size(170, 20)

        f_window_parameter(index)
        NUUPDO_parameter_sensor(index).Location = New Point(200, 100)
        NUUPDO_parameter_sensor(index).Minimum = 0
        NUUPDO_parameter_sensor(index).Maximum = 255
        NUUPDO_parameter_sensor(index).Increment = 1
        NUUPDO_parameter_sensor(index).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(index).Value = ui_func_output(g_ui_output_index, index)
        Else
            NUUPDO_parameter_sensor(index).Value = 0
        End If


        index = 12
        Lb_parameter_output(index) = New Label
        Lb_parameter_output(index).Name = (index.ToString)
        Lb_parameter_output(index).Text = str_sensor_parameter(index)
        Lb_parameter_output(index).Location = New Point(15, 127)
        Lb_parameter_output(index).Size = New Size(170, 20)

        f_window_parameter(index)
        NUUPDO_parameter_sensor(index).Location = New Point(200, 125)
        NUUPDO_parameter_sensor(index).Minimum = 0
        NUUPDO_parameter_sensor(index).Maximum = 255
        NUUPDO_parameter_sensor(index).Increment = 1
        NUUPDO_parameter_sensor(index).DecimalPlaces = 0
        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(index).Value = ui_func_output(g_ui_output_index, index)
        Else
            ' Unlike index 11, a row without stored data defaults to 255 here.
            NUUPDO_parameter_sensor(index).Value = 255
        End If


        index = 13
        Lb_parameter_output(index) = New Label
        Lb_parameter_output(index).Name = (index.ToString)
        Lb_parameter_output(index).Text = str_sensor_parameter(index)
        ' These coordinates match index 1, but this label goes into GroupBox1, a separate
        ' container.
        Lb_parameter_output(index).Location = New Point(15, 27)
        Lb_parameter_output(index).Size = New Size(170, 20)

        f_window_parameter(index)
        NUUPDO_parameter_sensor(index).Location = New Point(200, 25)
        NUUPDO_parameter_sensor(index).Minimum = 0
        ' 510 is twice 255, so the halved value saved in column 13 stays within 0 to 255.
        NUUPDO_parameter_sensor(index).Maximum = 510
        NUUPDO_parameter_sensor(index).Increment = 1
        NUUPDO_parameter_sensor(index).DecimalPlaces = 0


        'For relay, retaining and absolutALL independent form the times base during power off. Fixed use/relay period to make this parameter independent of the times base. The period of time base is half a second, and the Index = 13 of ui_func_output represented the period of use/relay. This parameter needs to be double for the relay.
        GroupBox1.Controls.Add(Lb_parameter_output(index))
        GroupBox1.Controls.Add(NUUPDO_parameter_sensor(index))

        ui_check_output_exist(index) = True

        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            NUUPDO_parameter_sensor(index).Value = ui_func_output(g_ui_output_index, index) * 2

        Else
            ' A default of 30 is shown, which f_set_parameter_output_fo_digital saves as 15.
            NUUPDO_parameter_sensor(index).Value = 30
        End If


        If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
            ' Column 14 holds the invert flag; only the value 1 counts as checked.
            If ui_func_output(g_ui_output_index, 14) = 1 Then
                invertrelay.Checked = True
            Else
                invertrelay.Checked = False
            End If

        Else
            invertrelay.Checked = False
        End If

        'locklever----------------------------------------------------------------------------
        If g_ui_output_sel = 151 Then
            index = 3
            If ui_func_output(g_ui_output_index, 0) = g_ui_output_sel Then
                cmb_data_byte.SelectedIndex = 7 - ui_func_output(g_ui_output_index, index)
            Else
                cmb_data_byte.SelectedIndex = 0
            End If
            cmb_data_byte.Visible = True
            lbl_databyte.Visible = True
            For index = 11 To 12
                GroupBox4.Controls.Add(Lb_parameter_output(index))
                GroupBox4.Controls.Add(NUUPDO_parameter_sensor(index))
                ui_check_output_exist(index) = True
            Next index
        End If

        ' Records the values shown at load as ui_check_output and resets the text colour. This is
        ' the same refresh that Apply performs.
        For index = 0 To 24
            If ui_check_output_exist(index) = True Then
                ui_check_output(index) = NUUPDO_parameter_sensor(index).Value
                NUUPDO_parameter_sensor(index).ForeColor = Color.Black
            End If
        Next

    End Function

    ''' <summary>
    ''' Writes the dialog's controls back into row g_ui_output_index of ui_func_output, reversing
    ''' the encodings used by f_para_output_tab.
    ''' </summary>
    Public Function f_set_parameter_output_fo_digital() As Integer
        Dim index As Integer
        On Error Resume Next

        ' Any column not written below is saved as 0. This includes columns 2, 4, 9, 10 and 15 to
        ' 20, plus columns 3, 7 and 8 when their conditions do not hold.
        For index = 0 To 20
            ui_func_output(g_ui_output_index, index) = 0
        Next


        index = 0
        ' Column 0 tags the row with the function, which is what f_para_output_tab checks before
        ' it trusts the other columns.
        ui_func_output(g_ui_output_index, index) = g_ui_output_sel


        index = 1
        ui_func_output(g_ui_output_index, index) = Cmb_parameter_output(index).SelectedIndex

        index = 5
        ' Splits the value back into base-255 parts. For 520, Int(520/255) = 2 goes to column 6
        ' and 520 - 510 = 10 goes to column 5. For the maximum 65279, the parts are 254 and 255.
        ui_func_output(g_ui_output_index, index) = NUUPDO_parameter_sensor(index).Value - (Int(NUUPDO_parameter_sensor(index).Value / 255) * 255)
        ui_func_output(g_ui_output_index, index + 1) = Int(NUUPDO_parameter_sensor(index).Value / 255)


        ' Same firmware check as at load, so columns 7 and 8 are written only when the index 7
        ' spinner was built.
        If "3.1" = Mid(FT_EEPROM_Description, 19, 3) Then
            index = 7

            ui_func_output(g_ui_output_index, index) = NUUPDO_parameter_sensor(index).Value - (Int(NUUPDO_parameter_sensor(index).Value / 255) * 255)
            ui_func_output(g_ui_output_index, index + 1) = Int(NUUPDO_parameter_sensor(index).Value / 255)

        End If

        index = 3
        If g_ui_output_sel = 151 Then
            ui_func_output(g_ui_output_index, index) = 7 - cmb_data_byte.SelectedIndex
        End If

        ' Columns 11 and 12 are written for every function, even when their spinners were never
        ' shown. In that case they carry the loaded values or the defaults 0 and 255.
        index = 11
        ui_func_output(g_ui_output_index, index) = NUUPDO_parameter_sensor(index).Value
        index = 12
        ui_func_output(g_ui_output_index, index) = NUUPDO_parameter_sensor(index).Value

        index = 13
        ' Halves the displayed period, reversing the doubling at load; for example, 30 is stored
        ' as 15.
        ui_func_output(g_ui_output_index, index) = NUUPDO_parameter_sensor(index).Value / 2


        If invertrelay.Checked = True Then
            ui_func_output(g_ui_output_index, 14) = 1
        Else
            ui_func_output(g_ui_output_index, 14) = 0
        End If


    End Function

    ''' <summary>
    ''' Adds the header labels and 15 sensor rows to GroupBox2, fills each row from the sensor
    ''' tables, and ticks rows already assigned to this output.
    ''' </summary>
    Function f_para_sensor_tab() As Integer
        Dim i As Integer
        On Error Resume Next

        'Sensor
        'FFFF = No Sensor, 0000 = Select Sensor
        '-----------------------------------------------------------------------------------
        f_window_sensor_lbl(0)
        ' f_window_sensor_lbl(0) runs before the four header labels are placed into GroupBox2.
        For i = 0 To 3
            GroupBox2.Controls.Add(Lb_sensor(i))
        Next


        For i = 0 To 14
            ' f_window_sensor(i) runs before row i's controls are added and given tooltips.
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
        '-----------------------------------------------------------------------------------



        For i = 0 To 14
            ' Rows are filled only after all 15 are in the group box, since f_set_sensor enables,
            ' disables and hides controls across the form.
            f_set_sensor(i)
        Next


        For i = 0 To 14
            ' The sensor's column for this output is g_ui_output_index + 6; for example, output 2
            ' reads column 8. A row is ticked only when that column equals the selected function
            ' and is neither 0 nor 255.
            If g_ui_output_sel = ui_func_sensor(i, g_ui_output_index + 6) And (0 <> ui_func_sensor(i, g_ui_output_index + 6)) And (255 <> ui_func_sensor(i, g_ui_output_index + 6)) Then
                Cb_func_sensor(i).Checked = True
            Else
                Cb_func_sensor(i).Checked = False
            End If
        Next

    End Function

    ''' <summary>
    ''' Fills the type list, ID label, type text and the enabled state of row Index's controls from
    ''' ui_sensor_ID and ui_func_sensor.
    ''' </summary>
    Public Function f_set_sensor(ByVal Index As Integer) As Integer
        Dim i As Integer
        Dim index_typ_device As Integer
        On Error Resume Next
        ' Column 14 is the row's device type, used as an index into str_cmb_device both here and
        ' for the displayed text.
        index_typ_device = ui_func_sensor(Index, 14)

        If 150 = g_ui_output_sel Then
            'SRC T2
            If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(0))
                For i = 1 To 59
                    If Len(str_cmb_device(i)) > 0 Then
                        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                    End If
                Next
                ' When characters 23 and 24 read "T3", entry 90 is added and then 93 to 149, so
                ' entries 91 and 92 are left out. Otherwise 90 to 149 are all offered.
                If "T3" = Mid(FT_EEPROM_Description, 23, 2) Then

                    '------------------------------------------------------------------------
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(90))
                    For i = 93 To 149
                        If Len(str_cmb_device(i)) > 0 Then
                            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                        End If
                    Next
                    '------------------------------------------------------------------------
                Else
                    '------------------------------------------------------------------------
                    For i = 90 To 149
                        If Len(str_cmb_device(i)) > 0 Then
                            Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                        End If
                    Next
                    '------------------------------------------------------------------------
                End If

                If "3.1" = Mid(FT_EEPROM_Description, 19, 3) Then
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(150))
                    Cmb_typ_sensor(Index).Items.Add(str_cmb_device(151))
                End If
                ' Entries 156 and 200 are added without the length check that the other entries go
                ' through.
                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(156))   'SRC Dimmer
                Cmb_typ_sensor(Index).Items.Add(str_cmb_device(200)) 'Reserved
            Else    'SRC Sensors
                For i = 0 To 255

                    If Len(str_cmb_device(i)) > 0 Then
                        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                    End If
                Next
            End If

        Else
            'SYSTEM radia
            If 151 = g_ui_output_sel Then 'value for Output radia

                ' GroupBox1 holds the index 13 period spinner and the invert box, and it is hidden
                ' for function 151. Column 13 is still saved from the spinner.
                GroupBox1.Visible = False

                For i = 0 To 255
                    If Len(str_cmb_device(i)) > 0 Then
                        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(i))
                    End If
                Next
            End If

        End If

        Lb_sensorID(Index).Text = ui_sensor_ID(Index)
        ' Shows the stored type's name. Any type other than entry 0 locks the drop-down, and the
        ' white background keeps it readable while disabled.
        Cmb_typ_sensor(Index).Text = str_cmb_device(ui_func_sensor(Index, 14))
        If Not Cmb_typ_sensor(Index).Text = str_cmb_device(0) Then
            Cmb_typ_sensor(Index).Enabled = False
            Cmb_typ_sensor(Index).BackColor = System.Drawing.Color.White
        End If

        If 150 = g_ui_output_sel Then
            ' For function 150, the function checkbox is disabled for types 60 to 89, 150 to 155,
            ' 157 to 199 and 201 to 254. Types 0 to 59, 90 to 149, 156 and 200 keep their state.
            If index_typ_device > 59 And index_typ_device < 90 Then
                Cb_func_sensor(Index).Enabled = False
            ElseIf index_typ_device > 149 And index_typ_device < 156 Then
                Cb_func_sensor(Index).Enabled = False
            ElseIf index_typ_device > 156 And index_typ_device < 200 Then
                Cb_func_sensor(Index).Enabled = False
            ElseIf index_typ_device > 200 And index_typ_device < 255 Then
                Cb_func_sensor(Index).Enabled = False
            End If
            ' Types 150 and 151 are re-enabled with "3.1" firmware. For example, type 151 is
            ' disabled just above and then turned back on here; without "3.1", it stays disabled.
            If "3.1" = Mid(FT_EEPROM_Description, 19, 3) Then
                If index_typ_device = 150 Or index_typ_device = 151 Then
                    Cb_func_sensor(Index).Enabled = True

                End If
            End If
        End If



        ' "FFFFFFFF" is checked first and allows only Learn. A Nothing ID disables all three
        ' buttons, and any other ID allows Delete and Info but not Learn.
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

    ''' <summary>
    ''' fo_main.Timer2 and Timer1 are always switched together. The white label background marks
    ''' that the readout is live.
    ''' </summary>
    Private Sub Cb_poll_output_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cb_poll_output.CheckedChanged
        If Cb_poll_output.Checked = True Then
            fo_main.Timer2.Enabled = True
            Timer1.Enabled = True
            lbl_output_value.BackColor = Color.White
        Else
            fo_main.Timer2.Enabled = False
            Timer1.Enabled = False
            lbl_output_value.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Copies the current value for this output from the shared g_ui_output_value array on each
        ' tick.
        lbl_output_value.Text = g_ui_output_value(g_ui_output_index)
    End Sub


    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        ' Switching tabs ends polling, which also stops both timers through the CheckedChanged
        ' handler.
        Cb_poll_output.Checked = False
    End Sub
End Class
