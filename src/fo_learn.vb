Public Class fo_learn

    '--- Sensor anlernen: Gerätetyp eintragen, LEARN_SENSOR senden und auf den Sensor warten
    Private Sub fo_learn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        f_sensor_selected(g_ui_sensor_sel)
        ui_buffer_usb_tx = LEARN_SENSOR & "0" & Hex(g_ui_sensor_sel)
        For i = 0 To 19
            ui_buffer_usb_tx = ui_buffer_usb_tx & Hex(ui_func_sensor(g_ui_sensor_sel, i) And 255).PadLeft(2, "0"c)
        Next
        ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
        fo_main.f_USB_TX()
        fo_main.Timer1.Enabled = True                           'Sensorplatz abfragen

        'Bis der Sensor angelernt ist (fo_main.Timer1) oder abgebrochen wird
        g_ui_state_index = 7                                    'Lerntaste am Sensor drücken
        fo_state.ShowDialog()
        Me.Close()
    End Sub

End Class
