Public Class fo_main

    Private Sub fo_main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim hardware_version As Double

        f_initilal()

        'USB-Baustein öffnen; Modul ohne Typkennung -> Typ abfragen
        f_open_FTDI()
        hardware_version = Val(Mid(FT_EEPROM_Description, 19, 3))
        If DeviceCount > 0 And hardware_version >= 3 And Trim(Mid(FT_EEPROM_Description, 23, 2)) = "" Then
            fo_type.ShowDialog()
        End If
        f_language(1)

        If DeviceCount = 0 Then                                 'Keine Verbindung
            g_ui_state_index = 4
            fo_state.ShowDialog()
        ElseIf hardware_version < 3 Then                        'Falsche Hardware-Version
            g_ui_state_index = 3
            fo_state.ShowDialog()
            Me.Close()
            Exit Sub
        End If

        'Ausgänge und Buttons eintragen
        GroupBox1.Text = str_text(11)
        GroupBox2.Text = str_text(12)
        For i = 0 To 3
            f_window_main_analog(i)
            GroupBox1.Controls.AddRange(New Control() {Lbl_output(i), Cmb_func_output(i), Bt_set_output(i), Bt_info_output(i)})
            f_window_main_digital(i + 4)
            GroupBox2.Controls.AddRange(New Control() {Lbl_output(i + 4), Cmb_func_output(i + 4), Bt_set_output(i + 4), Bt_info_output(i + 4)})
            f_window_main_conf(i)
            Me.Controls.Add(Bt_main_conf(i))
        Next

        If DeviceCount > 0 Then
            f_read()
        End If
    End Sub

    Private Sub fo_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        Timer2.Enabled = False
        f_close_FTDI()
    End Sub

    '--- Alle Ausgänge und Sensoren aus dem SRC-ADO lesen ----------------------------------
    Public Function f_read() As Integer
        g_ui_state_index = 0
        g_ui_state_Dialog = 1
        fo_state.ShowDialog()
    End Function

    '--- ui_buffer_usb_tx senden, Antwort in ui_buffer_usb_rx und ui_telegram ablegen -------
    Public Function f_USB_TX() As Integer
        Dim i As Integer
        Dim tx(Len(ui_buffer_usb_tx) \ 2 - 1) As Byte
        Dim rx() As Byte

        If DeviceCount = 0 Then Exit Function

        For i = 0 To tx.Length - 1
            tx(i) = CByte("&H" & Mid(ui_buffer_usb_tx, i * 2 + 1, 2))
        Next
        rx = f_exchange_FTDI(tx)
        If rx Is Nothing Then                                   'Verbindungsfehler
            g_open_error = 1
            Exit Function
        End If

        Array.Clear(ui_buffer_usb_rx, 0, ui_buffer_usb_rx.Length)
        ui_telegram = ""
        For i = 0 To Math.Min(rx.Length, ui_buffer_usb_rx.Length) - 1
            ui_buffer_usb_rx(i) = rx(i)
            ui_telegram = ui_telegram & rx(i).ToString("X2")
        Next
    End Function

    '--- Alle 8 Ausgänge senden -------------------------------------------------------------
    Public Function f_set_output() As Integer
        Dim i, j As Integer

        For i = 0 To 7
            ui_buffer_usb_tx = SET_OUTPUT & "0" & Hex(i)
            For j = 0 To 24
                ui_buffer_usb_tx = ui_buffer_usb_tx & Hex(ui_func_output(i, j) And 255).PadLeft(2, "0"c)
            Next
            ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
            f_USB_TX()
        Next
    End Function

    '--- Anlernen: Sensorplatz lesen, bis der SRC-ADO eine Sensor-ID meldet -----------------
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim i As Integer

        ui_buffer_usb_tx = "A602" & READ_SENSOR & "0" & Hex(g_ui_sensor_sel)
        f_USB_TX()
        If ui_buffer_usb_rx(2) = &H96 And ui_buffer_usb_rx(3) = g_ui_sensor_sel And Mid(ui_telegram, 11, 8) <> "FFFFFFFF" Then
            Timer1.Enabled = False
            ui_sensor_ID(g_ui_sensor_sel) = Mid(ui_telegram, 11, 8)
            For i = 0 To 19
                ui_func_sensor(g_ui_sensor_sel, i) = ui_buffer_usb_rx(i + 4)
            Next
            Cb_func_sensor(g_ui_sensor_sel).Enabled = True          'neue Zeile: die Regeln des Dialogs entscheiden
            f_set_sensor_row()
            fo_state.Close()
        End If
    End Sub

    '--- Aktuelle Ausgangswerte aller Ausgänge lesen ---------------------------------------
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim i As Integer

        For i = 0 To 7
            ui_buffer_usb_tx = "A602" & READ_DATA_OUTPUT & "0" & Hex(i)
            f_USB_TX()
            g_ui_output_value(i) = ui_buffer_usb_rx(4)
        Next
    End Sub

    Private Sub mnu_open_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_open.Click
        open_parameter()
    End Sub

    Private Sub mnu_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_save.Click
        save_parameter()
    End Sub

    Private Sub mnu_test_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_test.Click
        fo_test.ShowDialog()
        fo_test.Close()
    End Sub

    Private Sub mnu_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_help.Click
        f_open(Application.StartupPath & g_Dokumentationsdatei.Replace("\"c, IO.Path.DirectorySeparatorChar))
    End Sub

    '--- Datei oder Adresse (http:, mailto:) mit dem zugehörigen Programm öffnen -------------
    Public Sub f_open(ByVal file As String)
        On Error Resume Next
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", """" & file & """")  'Mono startet unter Linux nur Programme
        Else
            System.Diagnostics.Process.Start(file)
        End If
    End Sub

    Private Sub mnu_about_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnu_about.Click
        fo_about.ShowDialog()
        fo_about.Close()
    End Sub

End Class
