''' <summary>
''' Builds and runs a modal settings dialog for one output channel: the one at
''' g_mo_var.g_ui_output_index, configured for the function number in g_mo_var.g_ui_output_sel (1 to
''' 5). Load builds the output parameter fields from the stored record in g_mo_var.ui_func_output
''' and the 15 sensor rows from g_mo_var.ui_func_sensor. All of these controls live in the shared
''' g_mo_func_output_sensor arrays and are placed in this form's group boxes.
''' f_set_parameter_output_fo_sensor turns the fields back into the record's slots. Timer1 turns the
''' live output value into a readout using the baseline in g_mo_var.ui_check_output. Closing the
''' form detaches the shared controls again.
''' </summary>
Public Class fo_sensor
    ''' <summary>
    ''' Stops polling first, then runs fo_state twice as modal dialogs: first with state index 1 and
    ''' dialog 2, then with index 0 and dialog 1. Because ShowDialog blocks, the second pass starts
    ''' only after the first dialog has closed, so each pass sees the globals set just before it.
    ''' Unlike Apply, this handler does not refresh the ui_check_output baseline before closing.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Cb_poll_output.Checked = False

        g_mo_var.g_ui_state_index = 1
        g_mo_var.g_ui_state_Dialog = 2

        fo_state.ShowDialog()

        g_mo_var.g_ui_state_index = 0
        g_mo_var.g_ui_state_Dialog = 1

        fo_state.ShowDialog()

        ' The caller of ShowDialog on this form receives OK. Close then raises FormClosing, which
        ' detaches the shared controls from the group boxes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' Runs the same two fo_state passes in the same order as OK but keeps the form open. It then
    ''' takes the current field values as the new baseline in ui_check_output, which Timer1 uses for
    ''' the readout. On Error Resume Next lets a statement that throws be skipped, so the remaining
    ''' copies still run.
    ''' </summary>
    Private Sub Apply_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_Button.Click
        On Error Resume Next

        Cb_poll_output.Checked = False

        g_mo_var.g_ui_state_index = 1
        g_mo_var.g_ui_state_Dialog = 2

        fo_state.ShowDialog()

        g_mo_var.g_ui_state_index = 0
        g_mo_var.g_ui_state_Dialog = 1

        fo_state.ShowDialog()

        ' Only the fields flagged when f_para_output_tab built the tab are copied. Each copied
        ' field's text colour goes back to black, marking its value as the current baseline.
        For Index = 0 To 24
            If g_mo_var.ui_check_output_exist(Index) Then
                g_mo_var.ui_check_output(Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).ForeColor = Color.Black
            End If
        Next
        ' Range values share the ui_check_output index space with the sensor fields, for example
        ' range field 7 and sensor field 7. The build-time flags mark only one of the two sets for
        ' any index, depending on the mode the form was opened in, so neither copy overwrites the
        ' other.
        If g_mo_var.g_ui_output_sel = 5 Then
            For Index = 0 To 24
                If g_mo_var.ui_check_output_exist_range(Index) Then
                    g_mo_var.ui_check_output(Index) = g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Value
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).ForeColor = Color.Black
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Nothing is written to the stored record here. Polling is stopped, the caller receives
    ''' Cancel, and FormClosing then detaches the shared controls.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Cb_poll_output.Checked = False

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Detaches the controls that Load placed in this form's group boxes, so the objects referenced
    ''' from the g_mo_func_output_sensor arrays no longer sit in this form's control tree. Polling
    ''' is stopped first, which through Cb_poll_output's handler turns off Timer1 and
    ''' fo_main.Timer2. The branches follow g_ui_output_sel because each function placed a different
    ''' set of fields. On Error Resume Next lets the removals continue past any statement that
    ''' fails.
    ''' </summary>
    Private Sub fo_sensor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim Index As Integer
        On Error Resume Next

        Cb_poll_output.Checked = False

        ' The 15 sensor rows come off GroupBox2, the box that f_para_sensor_tab added them to.
        For Index = 0 To 14
            GroupBox2.Controls.Remove(g_mo_func_output_sensor.Cb_func_sensor(Index))
            GroupBox2.Controls.Remove(g_mo_func_output_sensor.Lb_channel(Index))
            GroupBox2.Controls.Remove(g_mo_func_output_sensor.Cmb_typ_sensor(Index))
            GroupBox2.Controls.Remove(g_mo_func_output_sensor.Lb_sensorID(Index))
            GroupBox2.Controls.Remove(g_mo_func_output_sensor.Bt_info_sensor(Index))
            GroupBox2.Controls.Remove(g_mo_func_output_sensor.Lb_sensor(Index))
        Next

        ' Function 1 also placed the offset (4) and the measuring and scaling fields (11 to 14) in
        ' GroupBox3. They are removed from there, together with the output combo (1), while the
        ' voltage fields (7, 8) come off GroupBox4.
        If g_mo_var.g_ui_output_sel = 1 Then
            ' Dimmer
            Index = 1 ' Wert
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Cmb_parameter_output(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

            Index = 4 ' Weiss
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 7 ' R
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Index = 8 ' G
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Index = 11
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Index = 12
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Index = 13
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Index = 14
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

        ElseIf g_mo_var.g_ui_output_sel = 2 Then
            ' Relais allgemein
            Index = 1 ' Wert
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Cmb_parameter_output(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

            Index = 7
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 8
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))

        ElseIf g_mo_var.g_ui_output_sel = 3 Then
            ' Dimmer allgemein
            Index = 1 ' Wert
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Cmb_parameter_output(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

            Index = 7 ' R
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 8 ' G
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))

        ElseIf g_mo_var.g_ui_output_sel = 4 Then
            ' Rollo
            Index = 1 ' Wert
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Cmb_parameter_output(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

            Index = 7
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 8
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))

        ElseIf g_mo_var.g_ui_output_sel = 5 Then
            ' Individuell
            Index = 1 ' Datenausgabe
            ' Function 5 additionally has caption labels 2 and 3 in GroupBox3 with no numeric
            ' field beside them, the linear fields 11 to 14 in GroupBox5, and the fifteen range
            ' fields, also in GroupBox5.
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Cmb_parameter_output(Index))
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Index = 2 ' Typ
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

            Index = 3 ' Datenbyte
            GroupBox3.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))

            Index = 7
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 8
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 11 ' Typ
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 12 ' Datenbyte 1
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 13 ' Datenbyte 2
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            Index = 14 'Datenbyte 3
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))

            ' Index + Index2 * 3 walks the range fields. Index2 0 to 2 covers 4 to 12 and Index2 3
            ' to 4 covers 13 to 18, so the two loops together reach all fifteen fields, 4 to 18.
            For Index2 = 0 To 2
                Index = 4
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_range(Index + Index2 * 3))
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3))
                Index = 5
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_range(Index + Index2 * 3))
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3))
                Index = 6
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_range(Index + Index2 * 3))
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3))
            Next
            For Index2 = 3 To 4
                Index = 4
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_range(Index + Index2 * 3))
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3))
                Index = 5
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_range(Index + Index2 * 3))
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3))
                Index = 6
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.Lb_parameter_range(Index + Index2 * 3))
                GroupBox5.Controls.Remove(g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3))
            Next

        End If


    End Sub

    ''' <summary>
    ''' The output tab is built before the sensor tab, and both exist before the form is shown.
    ''' cmb_individuell's handler, Apply and the readout all rely on the fields and flags these
    ''' builders create. The caption is set last.
    ''' </summary>
    Private Sub fo_sensor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Index As Integer
        Me.CenterToScreen()

        g_mo_var.f_language(2)

        f_para_output_tab()

        f_para_sensor_tab()

        ' Output indices 0 to 3 use caption text 11 and are numbered from 1. Higher indices use
        ' text 12 and restart at 1, so index 5 gives text 12 followed by 2. The function name
        ' comes from str_Cmb_func_output at the function number.
        If 4 > g_mo_var.g_ui_output_index Then
            Me.Text = g_mo_var.str_Cmb_func_output(g_mo_var.g_ui_output_sel) & " - " & g_mo_var.str_text(11) & " " & (g_mo_var.g_ui_output_index + 1).ToString
        Else
            Me.Text = g_mo_var.str_Cmb_func_output(g_mo_var.g_ui_output_sel) & " - " & g_mo_var.str_text(12) & " " & (g_mo_var.g_ui_output_index + 1 - 4).ToString
        End If

    End Sub

    ''' <summary>
    ''' Writes the dialog's fields into row g_ui_output_index of ui_func_output. Slots 0 to 20 are
    ''' cleared, slot 0 gets the function number, slot 1 the output combo value, and then each
    ''' function fills its own slots. f_para_output_tab reads the same layout back, so an encoding
    ''' changed here must change there too. Under On Error Resume Next, a statement that throws,
    ''' such as a Decimal division by a zero span, is skipped, and its slot keeps the 0 from the
    ''' clearing loop.
    ''' </summary>
    Public Function f_set_parameter_output_fo_sensor() As Integer
        Dim Index, Index2 As Integer
        On Error Resume Next

        For Index = 0 To 20
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0
        Next

        Index = 0
        ' Funktion
        g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_var.g_ui_output_sel

        ' ON/OFF Wert hinzufügen
        Index = 1
        If 0 = g_mo_func_output_sensor.Cmb_parameter_output(1).SelectedIndex Then
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 32
        Else
            ' For example, entry 6 (5 V) gives (6 - 1) * 25.5 = 127.5 and entry 1 (0 V) gives 0,
            ' so entry 0's marker 32 stays distinct from every voltage entry.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = (g_mo_func_output_sensor.Cmb_parameter_output(Index).SelectedIndex - 1) * 25.5
        End If

        g_mo_func_output_sensor.f_sensor_selected(g_mo_var.g_ui_sensor_sel)
        If 1 = g_mo_var.g_ui_output_sel Then
            ' Function 1 writes data byte 6 and a fixed 0 in slot 2. Functions 2, 3 and 4 write
            ' data byte 5 instead.
            Index = 2 ' Immer Datenausgabe
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0 '100%
            Index = 3 ' Datenbyte
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 6
            'Weisswert
            Index = 4
            ' The offset is scaled so that 255 equals half the measuring span, and it is kept in
            ' sign-magnitude form. With fields 11 = 0 and 12 = 40 the half span is 20, so +2.0
            ' gives 255 / 20 * 2 = 25.5 and -2.0 gives 25.5 + 125 = 150.5. Results above 125
            ' (positive) or 250 (negative) are clamped to that limit, and str_state(8) is shown.
            If g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value >= 0 Then
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs((g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value / 2) - (g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value / 2))) * g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
                If g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) > 125 Then
                    g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 125
                    MsgBox(g_mo_var.str_state(8))
                End If
            Else
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs((g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value / 2) - (g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value / 2))) * (0 - g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value) + 125
                If g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) > 250 Then
                    g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 250
                    MsgBox(g_mo_var.str_state(8))
                End If
            End If
            ' R
            Index = 7
            ' Voltages from 0 to 10 are stored as V * 25.5, so 10 V becomes 255 and 4.2 V becomes
            ' 107.1. f_para_output_tab divides by 25.5 again when loading.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' G
            Index = 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' Werte
            Index = 9
            ' Slots 9 and 10 place the scaling bounds 13 and 14 within the measuring range 11 to
            ' 12 on a 0 to 255 scale. With range 0 to 40 and scaling 10 to 30, slot 9 = 255 / 40 *
            ' 10 = 63.75 and slot 10 = 255 / 40 * 30 = 191.25. Equal values in 11 and 12 make the
            ' divisor zero, so the slot stays 0.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs(g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)) * (g_mo_func_output_sensor.NUUPDO_parameter_sensor(13).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)
            Index = 10
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs(g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)) * (g_mo_func_output_sensor.NUUPDO_parameter_sensor(14).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)
            Index = 11
            ' The Value / 10 written first is replaced by the If that follows. What remains is
            ' sign-magnitude: 25 stays 25, and -10 becomes 10 + 125 = 135. This is the form
            ' f_para_output_tab decodes for function 1.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value / 10
            If g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value >= 0 Then
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
            Else
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = (0 - g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value + 125)
            End If
            Index = 12
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value / 10
            If g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value >= 0 Then
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
            Else
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = (0 - g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value + 125)
            End If
            Index = 13
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value / 10
            If g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value >= 0 Then
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
            Else
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = (0 - g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value + 125)
            End If
            Index = 14
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value / 10
            If g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value >= 0 Then
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
            Else
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = (0 - g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value + 125)
            End If
        ElseIf 2 = g_mo_var.g_ui_output_sel Then
            ' Relais
            Index = 2 ' Immer Datenausgabe
            ' Relay and dimmer (functions 2 and 3) store no offset and no scaling fields. Slots 9
            ' and 10 are fixed at 0 and 255, and only the two voltages come from fields.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0 '100%

            Index = 3 ' Datenbyte
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 5
            'Weisswert
            Index = 4
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0
            ' R
            Index = 7
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' G
            Index = 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' Werte
            Index = 9
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0
            Index = 10
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255

        ElseIf 3 = g_mo_var.g_ui_output_sel Then
            ' Dimmer
            Index = 2 ' Immer Datenausgabe
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0 '100%

            Index = 3 ' Datenbyte
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 5
            'Weisswert
            Index = 4
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0
            ' R
            Index = 7
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' G
            Index = 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' Werte
            Index = 9
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0
            Index = 10
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255
        ElseIf 4 = g_mo_var.g_ui_output_sel Then
            ' Rollo
            Index = 2 ' Immer Datenausgabe
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0 '100%

            Index = 3 ' Datenbyte
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 5
            'Weisswert
            Index = 4
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0

            ' R
            Index = 7
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' G
            Index = 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
            ' Werte
            Index = 9
            ' Same span formula as function 1, here with the 16-bit field values. Range 0 to 1000
            ' with scaling 250 to 750 gives 63.75 and 191.25. The byte pairs written next then
            ' replace slots 11 to 18.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs(g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)) * (g_mo_func_output_sensor.NUUPDO_parameter_sensor(13).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)
            Index = 10
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs(g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)) * (g_mo_func_output_sensor.NUUPDO_parameter_sensor(14).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)
            ' Rollo stores fields 11 to 14 as high and low byte pairs in slots 11 to 18, in field
            ' order. For example, 1000 becomes 3 (1000 >> 8) and 232 (1000 And 255).
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 11) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value >> 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 12) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value And 255
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 13) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value >> 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 14) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value And 255
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 15) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(13).Value >> 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 16) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(13).Value And 255
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 17) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(14).Value >> 8
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 18) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(14).Value And 255

        ElseIf 5 = g_mo_var.g_ui_output_sel Then
            ' Individuell
            Index = 2 ' Typ
            ' The mode saved is cmb_individuell's current selection, whichever mode the form was
            ' opened in.
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = cmb_individuell.SelectedIndex

            Index = 3 ' Datenbyte
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 7 - Me.cmb_data_byte.SelectedIndex
            ' Slot 4 is set to 0 here. In range mode it is overwritten by the first range's lower
            ' bound.
            Index = 4
            g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 0

            If cmb_individuell.SelectedIndex = 0 Then
                ' R
                Index = 7
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
                ' G
                Index = 8
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value * 25.5
                ' Werte
                Index = 9
                ' Linear mode stores 11 to 14 as raw values from 0 to 255 without sign handling,
                ' while 9 and 10 use the span formula. Range 0 to 255 with scaling 0 to 255 gives
                ' 0 and 255.
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs(g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)) * (g_mo_func_output_sensor.NUUPDO_parameter_sensor(13).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)
                Index = 10
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = 255 / (Math.Abs(g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)) * (g_mo_func_output_sensor.NUUPDO_parameter_sensor(14).Value - g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value)
                Index = 11
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
                Index = 12
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
                Index = 13
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
                Index = 14
                g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
            Else
                ' Range g writes slots 4 + 3g and 5 + 3g as raw bounds and slot 6 + 3g as V *
                ' 25.5. For g = 2 these are slots 10, 11 and 12, and 4.0 V stores 102. These slots
                ' overlap the linear layout, so the record holds one mode's data at a time.
                For Index2 = 0 To 4
                    Index = 4
                    g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index + Index2 * 3) = g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3).Value
                    Index = 5
                    g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index + Index2 * 3) = g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3).Value
                    Index = 6
                    g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index + Index2 * 3) = g_mo_func_output_sensor.NUUPDO_parameter_range(Index + Index2 * 3).Value * 25.5
                Next
            End If
        End If

    End Function

    ''' <summary>
    ''' Creates the output parameter fields for the current function and places them in GroupBox3,
    ''' GroupBox4 and GroupBox5. The fields are filled from the stored record when it belongs to
    ''' this function, otherwise with defaults. The existence flags set here decide what Apply and
    ''' the baseline loops at the end copy into ui_check_output.
    ''' </summary>
    Function f_para_output_tab() As Integer
        Dim Index, Index2, ui_mode As Integer
        Dim ui_own As Boolean
        Dim ui_half As Decimal
        On Error Resume Next

        ' Only flagged controls are copied into ui_check_output, so the flags are reset before
        ' each build. Nothing else clears the range flags.
        For Index = 0 To 24
            g_mo_var.ui_check_output_exist(Index) = False
        Next
        For Index = 0 To 25
            g_mo_var.ui_check_output_exist_range(Index) = False
        Next

        ' Stored bytes are used only when the record belongs to this function. Individual (5)
        ' keeps its mode in slot 2: 0 = linear, any other value = five ranges in slots 4 to 18.
        ui_own = (g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 0) = g_mo_var.g_ui_output_sel)
        ui_mode = 0
        If 5 = g_mo_var.g_ui_output_sel And ui_own And 0 <> g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 2) Then
            ui_mode = 1
        End If

        ' Spannung / Sensor Ausfall: Ausgang
        ' Entry 0 is stored as 32, entries 1 to 11 as 0 to 10 V in steps of 25.5.
        Index = 1
        ' Field 1 is a drop-down list with 12 entries: str_fo_sensor(0) first, then 0 V to 10 V.
        ' Only these entries can be chosen.
        g_mo_func_output_sensor.Lb_parameter_output(Index) = New Label
        g_mo_func_output_sensor.Lb_parameter_output(Index).Name = Index.ToString
        g_mo_func_output_sensor.Lb_parameter_output(Index).Text = g_mo_var.str_sensor_parameter(Index)
        g_mo_func_output_sensor.Lb_parameter_output(Index).Location = New Point(15, 27)
        g_mo_func_output_sensor.Lb_parameter_output(Index).Size = New Size(185, 20)

        g_mo_func_output_sensor.Cmb_parameter_output(Index) = New ComboBox
        g_mo_func_output_sensor.Cmb_parameter_output(Index).Name = Index.ToString
        g_mo_func_output_sensor.Cmb_parameter_output(Index).Text = Index.ToString
        g_mo_func_output_sensor.Cmb_parameter_output(Index).Location = New Point(200, 25)
        g_mo_func_output_sensor.Cmb_parameter_output(Index).Size = New Size(100, 20)
        g_mo_func_output_sensor.Cmb_parameter_output(Index).DropDownStyle = ComboBoxStyle.DropDownList
        g_mo_func_output_sensor.Cmb_parameter_output(Index).Items.Add(g_mo_var.str_fo_sensor(0))
        For Index2 = 0 To 10
            g_mo_func_output_sensor.Cmb_parameter_output(Index).Items.Add(Index2.ToString & " V")
        Next
        ' Reading back rounds to the nearest volt: stored 127 gives 127 / 25.5 = 4.98, rounded to
        ' 5, which selects entry 6. The Items.Count test sends anything past entry 11, such as
        ' 280, to entry 0, as does a record of another function or the value 32.
        If ui_own And 32 <> g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) And _
            CInt(Math.Round(g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) / 25.5)) + 1 < g_mo_func_output_sensor.Cmb_parameter_output(Index).Items.Count Then
            g_mo_func_output_sensor.Cmb_parameter_output(Index).SelectedIndex = CInt(Math.Round(g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) / 25.5)) + 1
        Else
            g_mo_func_output_sensor.Cmb_parameter_output(Index).SelectedIndex = 0
        End If
        GroupBox3.Controls.Add(g_mo_func_output_sensor.Lb_parameter_output(Index))
        GroupBox3.Controls.Add(g_mo_func_output_sensor.Cmb_parameter_output(Index))

        ' Untere / Obere Ausgangsspannung [V], stored as V * 25.5. Defaults 0 and 10 V.
        For Index = 7 To 8
            g_mo_func_output_sensor.Lb_parameter_output(Index) = New Label
            g_mo_func_output_sensor.Lb_parameter_output(Index).Name = Index.ToString
            g_mo_func_output_sensor.Lb_parameter_output(Index).Text = g_mo_var.str_sensor_parameter(Index)
            g_mo_func_output_sensor.Lb_parameter_output(Index).Location = New Point(15, 27 + 25 * (Index - 7))
            g_mo_func_output_sensor.Lb_parameter_output(Index).Size = New Size(185, 20)

            ' f_window_parameter(Index) runs before the field is positioned and ranged. The
            ' following lines expect a control in NUUPDO_parameter_sensor(Index) once it returns.
            g_mo_func_output_sensor.f_window_parameter(Index)
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Location = New Point(200, 25 + 25 * (Index - 7))
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Minimum = 0
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Maximum = 10
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Increment = 0.1
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).DecimalPlaces = 1
            ' In range mode slots 7 and 8 hold range data, so the defaults are shown.
            If ui_own And 0 = ui_mode Then
                ' Stored 127 reads back as 127 / 25.5 = 4.98 and is shown as 5.0.
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = Math.Round(g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) / 25.5, 1)
            Else
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = (Index - 7) * 10
            End If
            GroupBox4.Controls.Add(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox4.Controls.Add(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            ' In range mode these fields stay unflagged, which leaves ui_check_output(7) and (8)
            ' to the range values.
            g_mo_var.ui_check_output_exist(Index) = (0 = ui_mode)
        Next

        ' Messbereich (11, 12) und Skalierung (13, 14)
        ' 1 (°C): sign-magnitude, up to 125 positive, 126 to 250 negative. Defaults 0/40/0/40.
        ' 4 (lx): high and low byte in slots 11+12, 13+14, 15+16, 17+18. Defaults 0/1000/0/1000.
        ' 5 (Bit, linear mode): raw bytes, in GroupBox5. Defaults 0/255/0/255.
        If 1 = g_mo_var.g_ui_output_sel Or 4 = g_mo_var.g_ui_output_sel Or 5 = g_mo_var.g_ui_output_sel Then
            For Index = 11 To 14
                g_mo_func_output_sensor.Lb_parameter_output(Index) = New Label
                g_mo_func_output_sensor.Lb_parameter_output(Index).Name = Index.ToString
                g_mo_func_output_sensor.Lb_parameter_output(Index).Text = g_mo_var.str_sensor_parameter(Index)
                g_mo_func_output_sensor.Lb_parameter_output(Index).Size = New Size(185, 20)

                g_mo_func_output_sensor.f_window_parameter(Index)
                If 1 = g_mo_var.g_ui_output_sel Then
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Minimum = -125
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Maximum = 125
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Increment = 1
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).DecimalPlaces = 0
                    ' Stored 30 shows as 30, and stored 135 shows as -(135 - 125) = -10. Stored
                    ' values above 250 fall back to the defaults.
                    If ui_own And g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) <= 125 Then
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index)
                    ElseIf ui_own And g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) <= 250 Then
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = -(g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) - 125)
                    Else
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = ((Index - 11) Mod 2) * 40
                    End If
                ElseIf 4 = g_mo_var.g_ui_output_sel Then
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Minimum = 0
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Maximum = 65535
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Increment = 1
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).DecimalPlaces = 0
                    If ui_own Then
                        ' Field 11 reads slots 11 and 12, field 12 reads 13 and 14, field 13 reads
                        ' 15 and 16, and field 14 reads 17 and 18. For example, bytes 1 and 244
                        ' give 1 * 256 + 244 = 500.
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 2 * Index - 11) * 256 + g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 2 * Index - 10)
                    Else
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = ((Index - 11) Mod 2) * 1000
                    End If
                Else
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Minimum = 0
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Maximum = 255
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Increment = 1
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).DecimalPlaces = 0
                    ' In range mode slots 11 to 14 hold range data, so the defaults are shown.
                    If ui_own And 0 = ui_mode Then
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index)
                    Else
                        g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = ((Index - 11) Mod 2) * 255
                    End If
                End If

                If 5 = g_mo_var.g_ui_output_sel Then
                    ' Function 5 puts fields 11 to 14 in rows 0 to 3 of GroupBox5. Functions 1 and
                    ' 4 put them in rows 1 to 4 of GroupBox3, under the combo in row 0, so field
                    ' 11 sits there at y = 25 + 25 = 50.
                    g_mo_func_output_sensor.Lb_parameter_output(Index).Location = New Point(15, 27 + 25 * (Index - 11))
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Location = New Point(200, 25 + 25 * (Index - 11))
                    GroupBox5.Controls.Add(g_mo_func_output_sensor.Lb_parameter_output(Index))
                    GroupBox5.Controls.Add(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
                Else
                    g_mo_func_output_sensor.Lb_parameter_output(Index).Location = New Point(15, 27 + 25 * (Index - 10))
                    g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Location = New Point(200, 25 + 25 * (Index - 10))
                    GroupBox3.Controls.Add(g_mo_func_output_sensor.Lb_parameter_output(Index))
                    GroupBox3.Controls.Add(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
                End If
                g_mo_var.ui_check_output_exist(Index) = (0 = ui_mode)
            Next
        End If

        ' Temperatur - Offset [°C], after 11 and 12 because it is scaled by their half span:
        ' up to 125 positive, 126 to 250 negative. Default 0.
        If 1 = g_mo_var.g_ui_output_sel Then
            Index = 4
            g_mo_func_output_sensor.Lb_parameter_output(Index) = New Label
            g_mo_func_output_sensor.Lb_parameter_output(Index).Name = Index.ToString
            g_mo_func_output_sensor.Lb_parameter_output(Index).Text = g_mo_var.str_sensor_parameter(Index)
            g_mo_func_output_sensor.Lb_parameter_output(Index).Location = New Point(15, 27 + 25 * 5)
            g_mo_func_output_sensor.Lb_parameter_output(Index).Size = New Size(185, 20)

            g_mo_func_output_sensor.f_window_parameter(Index)
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Location = New Point(200, 25 + 25 * 5)
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Minimum = -125
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Maximum = 125
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Increment = 0.1
            g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).DecimalPlaces = 1
            ' ui_half uses the values just placed in fields 11 and 12, so for a record of another
            ' function it is the default half span, 20. Stored 51 with half span 20 reads back as
            ' 51 / 255 * 20 = 4.0, and stored 176 as -4.0.
            ui_half = Math.Abs((g_mo_func_output_sensor.NUUPDO_parameter_sensor(12).Value / 2) - (g_mo_func_output_sensor.NUUPDO_parameter_sensor(11).Value / 2))
            If ui_own And g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) <= 125 Then
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = Math.Round(g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) / 255 * ui_half, 1)
            ElseIf ui_own And g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) <= 250 Then
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = -Math.Round((g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) - 125) / 255 * ui_half, 1)
            Else
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value = 0
            End If
            GroupBox3.Controls.Add(g_mo_func_output_sensor.Lb_parameter_output(Index))
            GroupBox3.Controls.Add(g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index))
            g_mo_var.ui_check_output_exist(Index) = True
        End If

        ' Individuell: captions of the designer combos, data byte and the five ranges.
        If 5 = g_mo_var.g_ui_output_sel Then
            ' 2 = Sensor-Auswertung (cmb_individuell), 3 = Auswahl Datenbyte (cmb_data_byte)
            For Index = 2 To 3
                ' The two captions sit in rows 1 and 2 of GroupBox3, at y = 52 and 77, below the
                ' field-1 combo. No numeric field is created for them, because the saver reads
                ' slots 2 and 3 from cmb_individuell and cmb_data_byte.
                g_mo_func_output_sensor.Lb_parameter_output(Index) = New Label
                g_mo_func_output_sensor.Lb_parameter_output(Index).Name = Index.ToString
                g_mo_func_output_sensor.Lb_parameter_output(Index).Text = g_mo_var.str_sensor_parameter(Index)
                g_mo_func_output_sensor.Lb_parameter_output(Index).Location = New Point(15, 27 + 25 * (Index - 1))
                g_mo_func_output_sensor.Lb_parameter_output(Index).Size = New Size(185, 20)
                GroupBox3.Controls.Add(g_mo_func_output_sensor.Lb_parameter_output(Index))
            Next

            ' The data byte is stored reversed: entry 0 = 7 ... entry 3 = 4.
            If ui_own And 4 <= g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 3) And 7 >= g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 3) Then
                ' Stored 5 selects entry 2.
                cmb_data_byte.SelectedIndex = 7 - g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, 3)
            Else
                cmb_data_byte.SelectedIndex = 0
            End If

            ' Range g = 0 to 4 uses 4+3g (lower bound), 5+3g (upper bound) and 6+3g (voltage,
            ' stored as V * 25.5). Only range mode stores them; default 0.
            For Index = 4 To 18
                g_mo_func_output_sensor.Lb_parameter_range(Index) = New Label
                g_mo_func_output_sensor.Lb_parameter_range(Index).Name = Index.ToString
                ' Captions come from str_sensor_individuell(0) to (14), one row per field in
                ' GroupBox5 starting at y = 25, so field 18 sits at y = 25 + 25 * 14 = 375.
                g_mo_func_output_sensor.Lb_parameter_range(Index).Text = g_mo_var.str_sensor_individuell(Index - 4)
                g_mo_func_output_sensor.Lb_parameter_range(Index).Location = New Point(15, 27 + 25 * (Index - 4))
                g_mo_func_output_sensor.Lb_parameter_range(Index).Size = New Size(185, 20)

                g_mo_func_output_sensor.f_window_parameter_range(Index)
                g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Location = New Point(200, 25 + 25 * (Index - 4))
                ' (Index - 4) Mod 3 = 2 picks the voltage fields 6, 9, 12, 15 and 18; the other
                ' fields are bounds from 0 to 255. Stored 102 in field 6 reads back as 4.0.
                If 2 = (Index - 4) Mod 3 Then
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Minimum = 0
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Maximum = 10
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Increment = 0.1
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).DecimalPlaces = 1
                    If 0 <> ui_mode Then
                        g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Value = Math.Round(g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index) / 25.5, 1)
                    Else
                        g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Value = 0
                    End If
                Else
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Minimum = 0
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Maximum = 255
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Increment = 1
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).DecimalPlaces = 0
                    If 0 <> ui_mode Then
                        g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Value = g_mo_var.ui_func_output(g_mo_var.g_ui_output_index, Index)
                    Else
                        g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Value = 0
                    End If
                End If
                GroupBox5.Controls.Add(g_mo_func_output_sensor.Lb_parameter_range(Index))
                GroupBox5.Controls.Add(g_mo_func_output_sensor.NUUPDO_parameter_range(Index))
                g_mo_var.ui_check_output_exist_range(Index) = (0 <> ui_mode)
            Next
        End If

        cmb_individuell.Visible = (5 = g_mo_var.g_ui_output_sel)
        cmb_data_byte.Visible = (5 = g_mo_var.g_ui_output_sel)
        ' Set last: SelectedIndexChanged shows either 7, 8, 11 to 14 or the ranges 4 to 18, so
        ' all of them must exist by now.
        If 5 = g_mo_var.g_ui_output_sel Then
            cmb_individuell.SelectedIndex = ui_mode
        End If

        ' The loaded values are the baseline for the flagged fields; range values follow, as in
        ' Apply.
        For Index = 0 To 24
            ' ui_check_output(7), (8), (13) and (14) are what Timer1 turns into the readout. They
            ' keep the values loaded here until Apply replaces them.
            If g_mo_var.ui_check_output_exist(Index) Then
                g_mo_var.ui_check_output(Index) = g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Value
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).ForeColor = Color.Black
            End If
        Next
        If 5 = g_mo_var.g_ui_output_sel Then
            For Index = 0 To 24
                If g_mo_var.ui_check_output_exist_range(Index) Then
                    g_mo_var.ui_check_output(Index) = g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Value
                    g_mo_func_output_sensor.NUUPDO_parameter_range(Index).ForeColor = Color.Black
                End If
            Next
        End If

    End Function

    ''' <summary>
    ''' Adds the header labels and the 15 sensor rows to GroupBox2, with a tooltip per control, and
    ''' lets f_set_sensor prepare each row. A row's check box is ticked when that sensor's column
    ''' for this output holds the current function number. FormClosing later removes these rows from
    ''' the same box.
    ''' </summary>
    Public Function f_para_sensor_tab() As Integer
        Dim Index As Integer
        On Error Resume Next

        g_mo_func_output_sensor.f_window_sensor_lbl(0)
        For Index = 0 To 3
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Lb_sensor(Index))
        Next

        For Index = 0 To 14
            ' Kanäle
            g_mo_func_output_sensor.f_window_sensor(Index)
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Lb_channel(Index))
            ' Funktionsbox
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Cb_func_sensor(Index))
            ToolTip1.SetToolTip(g_mo_func_output_sensor.Cb_func_sensor(Index), g_mo_var.str_tooltip(5))
            ' Sensortyp
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Cmb_typ_sensor(Index))
            ToolTip1.SetToolTip(g_mo_func_output_sensor.Cmb_typ_sensor(Index), g_mo_var.str_tooltip(4))
            ' Sensor_ID
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Lb_sensorID(Index))
            ' Sensor anlernen
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Bt_learn_sensor(Index))
            ToolTip1.SetToolTip(g_mo_func_output_sensor.Bt_learn_sensor(Index), g_mo_var.str_tooltip(1))
            ' Sensor löschen
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Bt_delete_sensor(Index))
            ToolTip1.SetToolTip(g_mo_func_output_sensor.Bt_delete_sensor(Index), g_mo_var.str_tooltip(6))
            ' Info sensor
            GroupBox2.Controls.Add(g_mo_func_output_sensor.Bt_info_sensor(Index))
            ToolTip1.SetToolTip(g_mo_func_output_sensor.Bt_info_sensor(Index), g_mo_var.str_tooltip(7))
        Next
        For Index = 0 To 14
            f_set_sensor(Index)
        Next
        ' Column g_ui_output_index + 6 of ui_func_sensor is compared with the function number, so
        ' output 0 uses column 6 and output 2 uses column 8. Values 0 and 255 never tick the box.
        For Index = 0 To 14
            If g_mo_var.g_ui_output_sel = g_mo_var.ui_func_sensor(Index, g_mo_var.g_ui_output_index + 6) And _
                (0 <> g_mo_var.ui_func_sensor(Index, g_mo_var.g_ui_output_index + 6)) And _
                (255 <> g_mo_var.ui_func_sensor(Index, g_mo_var.g_ui_output_index + 6)) Then
                g_mo_func_output_sensor.Cb_func_sensor(Index).Checked = True
            Else
                g_mo_func_output_sensor.Cb_func_sensor(Index).Checked = False
            End If
        Next

    End Function

    ''' <summary>
    ''' Prepares sensor row Index for the current function. It fills the type combo with the allowed
    ''' device names, shows the stored type and ID, and enables the check box and buttons according
    ''' to them. The device-code bands in the lists match the check-box limits below for each
    ''' function, so the two sets of numbers must change together.
    ''' </summary>
    Public Function f_set_sensor(ByVal Index As Integer) As Integer
        Dim Index2 As Integer
        On Error Resume Next

        If 1 = g_mo_var.g_ui_output_sel Then
            ' An ID of FFFFFFFF or Nothing limits the list to device codes 0 to 89; any other ID
            ' lists every code from 0 to 255. Only names with at least one character are added, so
            ' a name's position in the combo need not equal its device code.
            If "FFFFFFFF" = g_mo_var.ui_sensor_ID(Index) Or Nothing = g_mo_var.ui_sensor_ID(Index) Then
                ' ALD
                ' Alle Geräte nehmen welche Licht steuern können
                For Index2 = 0 To 89
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            Else
                For Index2 = 0 To 255
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            End If
        ElseIf 2 = g_mo_var.g_ui_output_sel Then
            ' For function 2 the short list keeps entry 0 and adds codes 30 to 59.
            If "FFFFFFFF" = g_mo_var.ui_sensor_ID(Index) Or Nothing = g_mo_var.ui_sensor_ID(Index) Then
                ' ALD
                g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(0))
                ' Alle Geräte der Kategorie Schalten nehmen
                For Index2 = 30 To 59
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            Else
                For Index2 = 0 To 255
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            End If
        ElseIf 3 = g_mo_var.g_ui_output_sel Then
            If "FFFFFFFF" = g_mo_var.ui_sensor_ID(Index) Or Nothing = g_mo_var.ui_sensor_ID(Index) Then
                ' ALD
                ' Alle Geräte nehmen welche Licht steuern können
                For Index2 = 0 To 59
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            Else
                For Index2 = 0 To 255
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            End If
        ElseIf 4 = g_mo_var.g_ui_output_sel Then
            ' For function 4 the short list is entry 0 plus codes 200 to 210.
            If "FFFFFFFF" = g_mo_var.ui_sensor_ID(Index) Or Nothing = g_mo_var.ui_sensor_ID(Index) Then
                ' ALD
                g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(0))
                ' Alle Geräte der Kategorie Schalten nehmen
                For Index2 = 200 To 210
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            Else
                For Index2 = 0 To 255
                    If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                    End If
                Next
            End If
        ElseIf 5 = g_mo_var.g_ui_output_sel Then
            ' Function 5 lists every named code from 0 to 254 whatever the ID, leaving out 255.
            For Index2 = 0 To 254
                If 0 < Len(g_mo_var.str_cmb_device(Index2)) Then
                    g_mo_func_output_sensor.Cmb_typ_sensor(Index).Items.Add(g_mo_var.str_cmb_device(Index2))
                End If
            Next
        End If

        ' Column 14 of ui_func_sensor is read as the row's device code. It sets the combo text
        ' here and decides the check-box limits below.
        Dim input As Integer = g_mo_var.ui_func_sensor(Index, 14)

        g_mo_func_output_sensor.Lb_sensorID(Index).Text = g_mo_var.ui_sensor_ID(Index)
        g_mo_func_output_sensor.Cmb_typ_sensor(Index).Text = g_mo_var.str_cmb_device(input)
        ' ALD darf nicht verändert werden
        If Not g_mo_func_output_sensor.Cmb_typ_sensor(Index).Text = g_mo_var.str_cmb_device(0) Then
            ' Only a row showing str_cmb_device(0) keeps an editable type combo. For example, code
            ' 45 on function 2 is locked here, while its check box stays enabled.
            g_mo_func_output_sensor.Cmb_typ_sensor(Index).Enabled = False
            g_mo_func_output_sensor.Cmb_typ_sensor(Index).BackColor = Color.White
        End If

        If 1 = g_mo_var.g_ui_output_sel Then
            ' Codes 0 and 255 are exempt in every function. Under function 1, code 95 disables the
            ' check box and code 60 leaves it enabled.
            If 89 < input And Not (255 = input) And Not (0 = input) Then
                g_mo_func_output_sensor.Cb_func_sensor(Index).Enabled = False
            End If
        ElseIf 2 = g_mo_var.g_ui_output_sel Then
            ' Function 2 allows codes 30 to 59, so code 29 or 60 disables the box.
            If (29 >= input Or 59 < input) And Not (255 = input) And Not (0 = input) Then
                g_mo_func_output_sensor.Cb_func_sensor(Index).Enabled = False
            End If
        ElseIf 3 = g_mo_var.g_ui_output_sel Then
            ' Function 3 allows codes up to 59, so code 60 disables the box.
            If 59 < input And Not (255 = input) And Not (0 = input) Then
                g_mo_func_output_sensor.Cb_func_sensor(Index).Enabled = False
            End If
        ElseIf 4 = g_mo_var.g_ui_output_sel Then
            ' Function 4 allows codes 200 to 210, so code 199 or 211 disables the box.
            If (199 >= input Or 210 < input) And Not (255 = input) And Not (0 = input) Then
                g_mo_func_output_sensor.Cb_func_sensor(Index).Enabled = False
            End If
        ElseIf 5 = g_mo_var.g_ui_output_sel Then
        End If

        ' Sensor anlernen dürfen wenn keiner angelernt ist
        If "FFFFFFFF" = g_mo_var.ui_sensor_ID(Index) Then
            ' With FFFFFFFF only learning is possible. With Nothing, all three buttons are off.
            ' With any other ID, delete and info are on and learning is off.
            g_mo_func_output_sensor.Bt_learn_sensor(Index).Enabled = True
            g_mo_func_output_sensor.Bt_delete_sensor(Index).Enabled = False
            g_mo_func_output_sensor.Bt_info_sensor(Index).Enabled = False
        ElseIf Nothing = g_mo_var.ui_sensor_ID(Index) Then
            g_mo_func_output_sensor.Bt_learn_sensor(Index).Enabled = False
            g_mo_func_output_sensor.Bt_delete_sensor(Index).Enabled = False
            g_mo_func_output_sensor.Bt_info_sensor(Index).Enabled = False
        Else
            g_mo_func_output_sensor.Bt_learn_sensor(Index).Enabled = False
            g_mo_func_output_sensor.Bt_delete_sensor(Index).Enabled = True
            g_mo_func_output_sensor.Bt_info_sensor(Index).Enabled = True
        End If
    End Function


    ''' <summary>
    ''' Polling turns on fo_main.Timer2 together with this form's Timer1 and sets both readout
    ''' labels to white. Unchecking turns both timers off. OK, Apply, Cancel, FormClosing and a tab
    ''' click each uncheck the box, and this handler then stops polling.
    ''' </summary>
    Private Sub Cb_poll_output_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cb_poll_output.CheckedChanged
        If Cb_poll_output.Checked Then
            fo_main.Timer2.Enabled = True
            Me.Timer1.Enabled = True

            Me.lbl_output_value.BackColor = Color.White
            Me.lbl_output_value_2.BackColor = Color.White

        Else
            fo_main.Timer2.Enabled = False
            Me.Timer1.Enabled = False

            Me.lbl_output_value.BackColor = Color.FromKnownColor(KnownColor.Control)
            Me.lbl_output_value_2.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If

    End Sub

    ''' <summary>
    ''' Refreshes the readout from g_ui_output_value for this output. Label 2 shows the raw value
    ''' divided by 25.5 as volts, for example 127.5 as 5.0. Label 1 converts per function using the
    ''' ui_check_output baseline, not the fields as currently edited. On Error Resume Next leaves a
    ''' label unchanged when its calculation throws.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Me.lbl_output_value_2.Text = Math.Round(g_mo_var.g_ui_output_value(g_mo_var.g_ui_output_index) / 25.5, 1)
        If 1 = g_mo_var.g_ui_output_sel Then
            ' Function 1 maps the raw value from the voltage band 7 to 8 onto scaling 13 to 14.
            ' With 0 to 10 V and 0 to 40, raw 127.5 gives 127.5 / 255 * 40 + 0 = 20.0.
            Me.lbl_output_value.Text = Math.Round(((g_mo_var.g_ui_output_value(g_mo_var.g_ui_output_index) - (g_mo_var.ui_check_output(7) * 25.5)) / ((g_mo_var.ui_check_output(8) * 25.5) - (g_mo_var.ui_check_output(7) * 25.5)) * (g_mo_var.ui_check_output(14) - g_mo_var.ui_check_output(13))) + g_mo_var.ui_check_output(13), 1)

        ElseIf 2 = g_mo_var.g_ui_output_sel Then
            ' Function 2 shows a percentage: 5 V in a 0 to 10 V band gives ((5 - 10) / 10 * 255 +
            ' 255) / 2.55 = 50.
            Me.lbl_output_value.Text = Math.Round(((((Math.Round(g_mo_var.g_ui_output_value(g_mo_var.g_ui_output_index) / 25.5, 1) - g_mo_var.ui_check_output(8)) / (g_mo_var.ui_check_output(8) - g_mo_var.ui_check_output(7))) * 255) + 255) / 2.55, 1)
        ElseIf 3 = g_mo_var.g_ui_output_sel Then
            ' Function 3 shows the same position on a 0 to 255 scale without the final division. 5
            ' V gives 127.5, which Math.Round turns into 128 because it rounds halves to even.
            Me.lbl_output_value.Text = Math.Round((((Math.Round(g_mo_var.g_ui_output_value(g_mo_var.g_ui_output_index) / 25.5, 1) - g_mo_var.ui_check_output(8)) / (g_mo_var.ui_check_output(8) - g_mo_var.ui_check_output(7))) * 255) + 255)
        ElseIf 4 = g_mo_var.g_ui_output_sel Then
            ' Function 4 uses the same mapping as function 1, here with the 16-bit scaling values.
            ' Scaling 0 to 1000 gives 500 at 5 V.
            Me.lbl_output_value.Text = Math.Round(((g_mo_var.g_ui_output_value(g_mo_var.g_ui_output_index) - (g_mo_var.ui_check_output(7) * 25.5)) / ((g_mo_var.ui_check_output(8) * 25.5) - (g_mo_var.ui_check_output(7) * 25.5)) * (g_mo_var.ui_check_output(14) - g_mo_var.ui_check_output(13))) + g_mo_var.ui_check_output(13), 1)
        ElseIf 5 = g_mo_var.g_ui_output_sel Then
            ' Linear mode maps from the top of the band: 5 V with a 0 to 10 V band and scaling 0
            ' to 255 gives (5 - 10) / 10 * 255 + 255 = 127.5, rounded to 128. Range mode has no
            ' formula here and greys the label out.
            If cmb_individuell.SelectedIndex = 0 Then
                Me.lbl_output_value.Text = Math.Round((((Math.Round(g_mo_var.g_ui_output_value(g_mo_var.g_ui_output_index) / 25.5, 1) - CDbl(g_mo_var.ui_check_output(8))) / CDbl(g_mo_var.ui_check_output(8) - g_mo_var.ui_check_output(7))) * CDbl(g_mo_var.ui_check_output(14) - g_mo_var.ui_check_output(13))) + CDbl(g_mo_var.ui_check_output(14)))
                Me.lbl_output_value.Enabled = True
                Me.lbl_output_value.BackColor = Color.FromKnownColor(KnownColor.White)
            Else
                Me.lbl_output_value.Enabled = False
                Me.lbl_output_value.BackColor = Color.FromKnownColor(KnownColor.Control)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches which of the two field sets is visible, without changing any value or flag. Apply
    ''' therefore still copies the set that f_para_output_tab flagged at load, while the saver
    ''' follows the combo's current mode.
    ''' </summary>
    Private Sub cmb_individuell_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_individuell.SelectedIndexChanged
        Dim Index As Integer
        On Error Resume Next

        ' Read Value
        If cmb_individuell.SelectedIndex = 0 Then
            For Index = 4 To 18
                g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Visible = False
                g_mo_func_output_sensor.Lb_parameter_range(Index).Visible = False
            Next
            For Index = 7 To 8
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Visible = True
                g_mo_func_output_sensor.Lb_parameter_output(Index).Visible = True
            Next
            For Index = 11 To 14
                g_mo_func_output_sensor.Lb_parameter_output(Index).Visible = True
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Visible = True
            Next
        Else
            For Index = 4 To 18
                g_mo_func_output_sensor.NUUPDO_parameter_range(Index).Visible = True
                g_mo_func_output_sensor.Lb_parameter_range(Index).Visible = True
            Next
            For Index = 7 To 8
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Visible = False
                g_mo_func_output_sensor.Lb_parameter_output(Index).Visible = False
            Next
            For Index = 11 To 14
                g_mo_func_output_sensor.Lb_parameter_output(Index).Visible = False
                g_mo_func_output_sensor.NUUPDO_parameter_sensor(Index).Visible = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Any click on the tab strip stops polling through Cb_poll_output's handler.
    ''' </summary>
    Private Sub TabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click
        Cb_poll_output.Checked = False
    End Sub

End Class
