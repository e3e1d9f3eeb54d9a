''' <summary>
''' A confirm dialog for deleting the sensor chosen in g_ui_sensor_sel. On OK it sends a delete
''' telegram and then a read telegram through the shared ui_buffer_usb_tx and fo_main.f_USB_TX. It
''' checks the reply and copies the sensor's ID and 20 function bytes into the shared tables. It
''' then redraws the row and sets the checkbox and type box against g_ui_output_sel.
''' </summary>
Public Class fo_delete

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' From here any run-time error skips to the next statement, so a failed send or a bad
        ' index does not stop the handler.
        On Error Resume Next

        ' Outputs below index 4 own selection codes 60–89 and the others 90–149; only a selection
        ' in that band clears the sensor's checkbox first.
        If (g_ui_output_index < 4) Then

            If (g_ui_output_sel > 59 And g_ui_output_sel < 90) Then
                Cb_func_sensor(g_ui_sensor_sel).Checked = False
            End If

        Else

            If (g_ui_output_sel > 89 And g_ui_output_sel < 150) Then
                Cb_func_sensor(g_ui_sensor_sel).Checked = False
            End If

        End If

        ui_buffer_usb_tx = DELETE_SENSOR
        ' The sensor index is written as "0" plus hex, so it stays two digits only for indexes
        ' 0–15, e.g. 5 gives "05".
        ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(g_ui_sensor_sel)

        ' The frame is "A6" plus the payload length in bytes as two hex digits. Under 16
        ' characters the length has one digit and gets a leading "0", e.g. 8 characters gives
        ' "A604".
        If (Len(ui_buffer_usb_tx) < 16) Then
            ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
        Else
            ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
        End If

        fo_main.f_USB_TX()


        ' Reading the sensor back refreshes the buffers with its state after the delete.
        ui_buffer_usb_tx = READ_SENSOR
        ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(g_ui_sensor_sel)

        If (Len(ui_buffer_usb_tx) < 16) Then
            ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
        Else
            ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
        End If

        fo_main.f_USB_TX()

        ' Only the reply to this read is taken over: after a link error the buffers still hold an
        ' earlier reply, so nothing is stored and the missing link is shown instead of OK.
        If g_open_error <> 0 Or ui_buffer_usb_rx(2) <> &H96 Or ui_buffer_usb_rx(3) <> g_ui_sensor_sel Then
            g_ui_state_index = 4
            fo_state.ShowDialog()
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        ' The ID is the 8 characters starting at position 11 of ui_telegram.
        ui_sensor_ID(g_ui_sensor_sel) = Mid(ui_telegram, 11, 8)

        ' Reply bytes 4–23 become function slots 0–19.
        For i = 0 To 19
            ui_func_sensor(g_ui_sensor_sel, i) = ui_buffer_usb_rx(i + 4)
        Next

        f_set_sensor_row()

        ' Slot g_ui_output_index + 6 is compared, e.g. output index 2 checks reply byte 12.
        If (g_ui_output_sel = ui_func_sensor(g_ui_sensor_sel, g_ui_output_index + 6)) Then

            Cb_func_sensor(g_ui_sensor_sel).Checked = True
            Cmb_typ_sensor(g_ui_sensor_sel).Enabled = False
            Cmb_typ_sensor(g_ui_sensor_sel).BackColor = System.Drawing.Color.White

        Else

            Cb_func_sensor(g_ui_sensor_sel).Checked = False
            Cmb_typ_sensor(g_ui_sensor_sel).Enabled = True

        End If


        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click


        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub fo_delete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CenterToScreen()

    End Sub

End Class
