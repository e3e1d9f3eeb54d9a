''' <summary>
''' Shows a small status window whose label, buttons and progress bar depend on the shared state
''' index; Load starts the timer only for state 0 or 1. On its first tick the timer runs device work
''' chosen by the shared dialog mode: reading all output and sensor settings over USB, or writing
''' one output's parameters and its sensor links. The window then closes. Every USB exchange builds
''' a hex string in ui_buffer_usb_tx, sends it with fo_main.f_USB_TX and reads the reply from
''' ui_buffer_usb_rx. close_state is set when the window closes and is checked by the read loops,
''' which pump events so that a close can stop them midway.
''' </summary>
Public Class fo_state

    ''' <summary>
    ''' Set to 0 on load and when a read starts, and to 1 on closing; the read loops in read_values
    ''' stop sending once it is nonzero.
    ''' </summary>
    Dim close_state As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' In the learn state, cancel also closes the learn window and stops the main window's
        ' timer. It then sends the device an A6 frame with length 01 followed by NOTHING_TO_DO
        ' before this dialog closes with Cancel.
        If g_ui_state_index = 7 Then
            SRC_ADO_V3.fo_learn.Close()
            SRC_ADO_V3.fo_main.Timer1.Enabled = False
            ui_buffer_usb_tx = "A601" & NOTHING_TO_DO
            fo_main.f_USB_TX()
        End If
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub fo_state_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Raising close_state lets a read_values loop that is pumping events notice the close and
        ' skip its remaining requests; disabling the timer keeps a pending tick from starting new
        ' work.
        close_state = 1
        Timer1.Enabled = False
    End Sub

    Private Sub fo_state_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.CenterToScreen()
        close_state = 0
        lb_state.Text = str_state(g_ui_state_index)
        ' In states 0 and 1 the buttons are hidden and the timer is started, so Timer1_Tick begins
        ' the work right after the window appears. State 7 allows only Cancel and state 4 only OK,
        ' while state 3 just appends the EEPROM description and leaves visibility as designed.
        If g_ui_state_index = 0 Or g_ui_state_index = 1 Then
            progress_bar_state.Visible = True
            OK_Button.Visible = False
            Cancel_Button.Visible = False
            Timer1.Enabled = True
            progress_bar_state.Value = 0
        ElseIf g_ui_state_index = 7 Then
            progress_bar_state.Visible = False
            OK_Button.Visible = False
            Cancel_Button.Visible = True
        ElseIf g_ui_state_index = 4 Then
            progress_bar_state.Visible = False
            OK_Button.Visible = True
            Cancel_Button.Visible = False
        ElseIf g_ui_state_index = 3 Then
            lb_state.Text = lb_state.Text & " " & FT_EEPROM_Description
        Else
            progress_bar_state.Visible = False
            OK_Button.Visible = True
            Cancel_Button.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Reads the eight output settings and then the fifteen sensor settings, with one USB request
    ''' each. It then runs f_read_sensor_data for each sensor, refreshes the output combos and
    ''' closes the window.
    ''' </summary>
    Sub read_values()
        On Error Resume Next
        close_state = 0

        Dim hex_index As String
        Dim index As Integer
        Dim ii As Integer

        index = 0
        Do While index <= 7
            'read output function
            Do While ((g_open_error = 0) And (close_state = 0) And (DeviceCount > 0))
                System.Windows.Forms.Application.DoEvents()
                Cmb_func_output(index).Enabled = True

                ' index never reaches 16 here, so it always goes out as two hex digits; for
                ' example 5 becomes 05.
                If (index < 16) Then
                    hex_index = "0" & Hex(index)
                Else
                    hex_index = Hex(index)
                End If
                ui_buffer_usb_tx = READ_OUTPUT
                ui_buffer_usb_tx = ui_buffer_usb_tx & hex_index

                ' Prefixes A6 and the payload length in bytes as two hex digits; below 16
                ' characters the count is a single digit and gets padded, so a 4 character payload
                ' gives A602.
                If 16 > Len(ui_buffer_usb_tx) Then
                    ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
                Else
                    ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
                End If
                SRC_ADO_V3.fo_main.f_USB_TX()

                If DeviceCount > 0 Then
                    ' A reply for another index undoes the coming increment, so the same output is
                    ' requested again; this repeats until a reply matches or the guard fails.
                    If index <> ui_buffer_usb_rx(3) Then
                        index = index - 1
                    Else ' only if readback data valid
                        progress_bar_state.Value = progress_bar_state.Value + 1
                        Cmb_func_output(index).Text = str_Cmb_func_output(ui_buffer_usb_rx(4))
                        ii = 0
                        ' Reply bytes 4 to 28, 25 values, become the output's stored settings;
                        ' byte 4 also picks the combo's text.
                        Do While ii <= 24
                            ui_func_output(index, ii) = ui_buffer_usb_rx(ii + 4)
                            ii = ii + 1
                        Loop
                    End If
                End If
                Exit Do
            Loop
            index = index + 1
        Loop

        index = 0
        ' Sensor labels whose output slot exists are shown in black.
        Do While index <= 24
            'devive [index] available
            If ui_check_output_exist(index) Then
                NUUPDO_parameter_sensor(index).ForeColor = Color.Black
            End If
            index = index + 1
        Loop

        index = 0
        Do While index <= 14
            'read sensor
            Do While ((g_open_error = 0) And (close_state = 0) And (DeviceCount > 0))
                System.Windows.Forms.Application.DoEvents()

                If (index < 16) Then
                    hex_index = "0" & Hex(index)
                Else
                    hex_index = Hex(index)
                End If
                ui_buffer_usb_tx = READ_SENSOR
                ui_buffer_usb_tx = ui_buffer_usb_tx & hex_index

                If 16 > Len(ui_buffer_usb_tx) Then
                    ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
                Else
                    ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
                End If
                SRC_ADO_V3.fo_main.f_USB_TX()

                If DeviceCount > 0 Then
                    If index <> ui_buffer_usb_rx(3) Then
                        index = index - 1
                    Else ' only if readback data valid
                        ' Characters 11 to 18 of the received telegram are kept as the sensor ID.
                        ui_sensor_ID(index) = Mid(ui_telegram, 11, 8)
                        progress_bar_state.Value = progress_bar_state.Value + 1
                        ii = 0
                        ' Reply bytes 4 to 23, 20 values, become the sensor's stored settings.
                        Do While ii <= 19
                            ui_func_sensor(index, ii) = ui_buffer_usb_rx(ii + 4)
                            ii = ii + 1
                        Loop

                        'check exist output for sensor index
                        ii = 6
                        ' Slots 6 to 13 link the sensor to outputs 0 to 7, and a value other than
                        ' 0 or 255 means a link. A linked output that exists is locked, and for
                        ' the listed function codes the next output is locked as well; a linked
                        ' output that does not exist stays editable.
                        Do While ii <= 13
                            'sensor exist and output exist
                            If ui_func_sensor(index, ii) > 0 And ui_func_sensor(index, ii) <> 255 Then
                                If ui_func_output(ii - 6, 0) > 0 And ui_func_output(ii - 6, 0) <> 255 Then
                                    Cmb_func_output(ii - 6).Enabled = False
                                    Cmb_func_output(ii - 6).BackColor = Color.White

                                    'sonderfall func output 75,76 by uv,lx
                                    If ui_func_sensor(index, ii) = 75 Or ui_func_sensor(index, ii) = 76 Or ui_func_sensor(index, ii) = 105 Or ui_func_sensor(index, ii) = 106 Or
                                        ui_func_sensor(index, ii) = 135 Or ui_func_sensor(index, ii) = 136 Or ui_func_sensor(index, ii) = 200 Or ui_func_sensor(index, ii) = 201 Then
                                        Cmb_func_output(ii - 5).Enabled = False
                                        Cmb_func_output(ii - 5).BackColor = Color.White
                                    End If

                                Else
                                    Cmb_func_output(ii - 6).Enabled = True
                                End If
                            End If
                            ii = ii + 1
                        Loop

                    End If
                End If
                Exit Do
            Loop
            index = index + 1
        Loop

        index = 0
        Do While index <= 14
            'run function check output function
            If (g_open_error = 0) And (close_state = 0) And (DeviceCount > 0) Then
                progress_bar_state.Value = progress_bar_state.Value + 1
                System.Windows.Forms.Application.DoEvents()
                f_read_sensor_data(index)
            End If
            index = index + 1
        Loop

        index = 0
        Do While index <= 7
            Dim selected_index As Integer = Cmb_func_output(index).SelectedIndex
            ' Setting index 0 and then the old index makes the combo raise its change event again
            ' for the current choice, unless it already was 0, so dependent controls are
            ' refreshed.
            Cmb_func_output(index).SelectedIndex = 0
            Cmb_func_output(index).SelectedIndex = selected_index
            index = index + 1
        Loop
        ' g_device is cleared before the dialog closes itself.
        g_device = 0
        Close()
    End Sub

    ''' <summary>
    ''' For each sensor present, meaning any of bytes 1 to 4 is not 255, this sets or clears the
    ''' sensor's link to output g_ui_output_index from its checkbox. It then sends the sensor's 20
    ''' bytes with the LEARN_MANUEL command.
    ''' </summary>
    Function f_set_output_sensor() As Integer
        On Error Resume Next

        progress_bar_state.Value = 0

        Dim index As Integer
        Dim ii As Integer

        index = 0
        Do While index <= 14
            If g_open_error = 0 Then
                progress_bar_state.Value = progress_bar_state.Value + 2
                If (ui_func_sensor(index, 1) <> 255) Or (ui_func_sensor(index, 2) <> 255) Or (ui_func_sensor(index, 3) <> 255) Or (ui_func_sensor(index, 4) <> 255) Then

                    If (Cb_func_sensor(index).Checked) Then
                        ' The link value is g_ui_output_sel when checked and 0 when not, stored in
                        ' slot output index plus 6.
                        ui_func_sensor(index, g_ui_output_index + 6) = g_ui_output_sel
                    Else
                        ui_func_sensor(index, g_ui_output_index + 6) = 0
                    End If

                    ui_buffer_usb_tx = LEARN_MANUEL
                    ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(index)
                    ii = 0
                    Do While ii <= 19
                        ' Each byte goes out as two hex digits, zero padded below 16.
                        If ui_func_sensor(index, ii) < 16 Then
                            ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(ui_func_sensor(index, ii))
                        Else
                            ui_buffer_usb_tx = ui_buffer_usb_tx & Hex(ui_func_sensor(index, ii))
                        End If
                        ii = ii + 1
                    Loop

                    If 16 > Len(ui_buffer_usb_tx) Then
                        ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
                    Else
                        ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
                    End If

                    ' 24 Byte
                    If Len(ui_buffer_usb_tx) = 48 Then
                        fo_main.f_USB_TX()
                    End If
                End If
            End If

            index = index + 1
        Loop
    End Function

    ''' <summary>
    ''' Refreshes the label and button visibility for a new state index while the window is open,
    ''' without starting the timer or resetting the progress bar.
    ''' </summary>
    Sub show_text()
        lb_state.Text = str_state(g_ui_state_index)
        If g_ui_state_index = 0 Or g_ui_state_index = 1 Then
            progress_bar_state.Visible = True
            OK_Button.Visible = False
            Cancel_Button.Visible = False
        ElseIf g_ui_state_index = 7 Then
            OK_Button.Visible = False
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled first so the work runs once and a later tick cannot start it again while the
        ' loops pump events.
        Timer1.Enabled = False

        If (1 = g_ui_state_Dialog) Then 'read values
            read_values()
        ElseIf (2 = g_ui_state_Dialog) Then ' sensor
            fo_sensor.f_set_parameter_output_fo_sensor()
            fo_main.f_set_output()
            f_set_output_sensor()
            Close()
        ElseIf (3 = g_ui_state_Dialog) Then ' switch
            fo_switch.f_set_parameter_output_fo_switch()
            fo_main.f_set_output()
            f_set_output_sensor()
            Close()
        ElseIf (4 = g_ui_state_Dialog) Then 'thermostat
            fo_thermostat.f_set_parameter_output_fo_thermostat()
            fo_main.f_set_output()
            f_set_output_sensor()
            Close()
        ElseIf (5 = g_ui_state_Dialog) Then 'digital
            fo_digital.f_set_parameter_output_fo_digital()
            fo_main.f_set_output()
            f_set_output_sensor()
            Close()
        ElseIf (8 = g_ui_state_Dialog) Then 'fan
            fo_fan.f_set_parameter_output_fo_fan()
            fo_main.f_set_output()
            f_set_output_sensor()
            Close()
        ElseIf (6 = g_ui_state_Dialog) Then ' read sensor
            f_set_sensor()
            Close()
        ElseIf (7 = g_ui_state_Dialog) Then
            progress_bar_state.Value = 0
            fo_main.f_set_output()
            f_set_sensor()
            Close()
        End If
    End Sub

End Class
