''' <summary>
''' Builds each output's row of controls on fo_main at run time (a label, a function list, a set
''' button and an info button), builds the row of main buttons, and reacts to their events. It also
''' encodes USB frames as hex text for sensor parameters and for sensor data requests. Every control
''' gets its array index as its Name, and each handler parses that Name back to find its row and the
''' neighbouring rows in the shared arrays. The list handler locks or frees the following one or two
''' rows when a function spanning several outputs is chosen. The set and info handlers store the row
''' in g_ui_output_index and related globals before opening a modal dialog. The row builders must
''' have run for every index a handler can reach, since handlers read neighbouring slots of the
''' arrays.
''' </summary>
Module g_mo_func_main
    ''' <summary>
    ''' Upper bound 8 gives nine slots, indexes 0 to 8; the set handler treats 0 to 3 as analog rows
    ''' and 4 to 8 as digital rows.
    ''' </summary>
    Friend Bt_set_output(8) As Button                     'Button in fo_main
    Friend Bt_info_output(8) As Button                    'Button in fo_main
    ''' <summary>
    ''' Four slots, 0 to 3, one per main button, matching the four cases of the main click handler.
    ''' </summary>
    Friend Bt_main_conf(3) As Button                      'Button in fo_main
    Friend Cmb_func_output(8) As ComboBox                 'Combobox in fo_main
    Friend Lbl_output(8) As Label                         'Label in fo_main
    Friend help_click As Boolean                          'Hilfe ausgelöst

    '--- analog Ausgang in Fenster eintragen-----------------------------------
    Public Function f_window_main_analog(ByVal Index As Integer) As Integer
        Dim i As Integer
        ' A failing statement below is skipped and the next one runs, so a missing string or a bad
        ' index leaves the row partly built instead of raising.
        On Error Resume Next

        'Label eintragen
        Lbl_output(Index) = New Label
        ' The index stored as Name is how every handler in this module finds the row again via
        ' CType(Name, Integer).
        Lbl_output(Index).Name = CType(Index, String)
        ' Label texts start at str_text(3), so output 0 shows str_text(3) and output 2 shows
        ' str_text(5).
        Lbl_output(Index).Text = str_text(Index + 3)
        ' Rows are 30 pixels apart from y=20, so output 2 lands at y=80; the list and both buttons
        ' of the row use the same y.
        Lbl_output(Index).Location = New Point(10, 20 + (Index * 30))
        Lbl_output(Index).Size = New Size(60, 20)

        'Combobox eintragen
        Cmb_func_output(Index) = New ComboBox
        Cmb_func_output(Index).Name = CType(Index, String)
        Cmb_func_output(Index).Text = CType(Index, String)
        Cmb_func_output(Index).Location = New Point(75, 20 + (Index * 30))
        Cmb_func_output(Index).Size = New Size(400, 20)
        Cmb_func_output(Index).DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList

        'Alle Analogen Ausgangsfunktionen eintragen
        For i = 0 To 74
            ' Empty table entries are skipped, so a list position can be lower than the table
            ' index of the entry it shows. Resetting SelectedIndex to 0 after each add keeps the
            ' first entry selected.
            If Len(str_Cmb_func_output(i)) > 0 Then
                Cmb_func_output(Index).Items.Add(str_Cmb_func_output(i))      'Eintrag in Liste hinzufügen
                Cmb_func_output(Index).SelectedIndex = 0                        '------------"--------
            End If
        Next

        ' Only rows 0 and 2 get the extra entries 75 and 76, which the selection handler treats as
        ' also taking the following row.
        If Index = 0 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(75))
        ElseIf Index = 2 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(76))
        End If

        ' The handler is attached after the list is filled, so the SelectedIndex assignments above
        ' do not run GroupBoxCmb_func_output_Selected during setup.
        AddHandler Cmb_func_output(Index).SelectedIndexChanged, AddressOf GroupBoxCmb_func_output_Selected
        fo_main.ToolTip1.SetToolTip(Cmb_func_output(Index), str_tooltip(2))

        '.......Ausgang setzen Button...........................
        Bt_set_output(Index) = New Button
        Bt_set_output(Index).Name = CType(Index, String)
        ' The set button sits at x=480 and the info button at x=505, just right of the 400-pixel
        ' list that starts at x=75 and ends at 475.
        Bt_set_output(Index).Location = New Point(480, 20 + Index * 30)
        Bt_set_output(Index).Size = New Size(21, 21)
        Bt_set_output(Index).AutoSize = True

        AddHandler Bt_set_output(Index).Click, AddressOf GroupBoxBt_set_output_Click
        Bt_set_output(Index).Image = New System.Drawing.Bitmap(My.Resources.speichern101)
        fo_main.ToolTip1.SetToolTip(Bt_set_output(Index), str_tooltip(0))

        '........Sensor Info Button
        Bt_info_output(Index) = New Button
        Bt_info_output(Index).Name = CType(Index, String)
        Bt_info_output(Index).Location = New Point(505, 20 + Index * 30)
        Bt_info_output(Index).Size = New Size(21, 21)
        Bt_info_output(Index).AutoSize = True

        AddHandler Bt_info_output(Index).Click, AddressOf GroupBoxBt_info_output_Click
        Bt_info_output(Index).Image = New System.Drawing.Bitmap(My.Resources.info2)
        fo_main.ToolTip1.SetToolTip(Bt_info_output(Index), str_tooltip(3))
    End Function

    '--- digital Ausgang in Fenster eintragen-----------------------------------
    Public Function f_window_main_digital(ByVal Index As Integer) As Integer
        Dim i As Integer
        On Error Resume Next

        'Label eintragen
        Lbl_output(Index) = New Label
        Lbl_output(Index).Name = CType(Index, String)
        Lbl_output(Index).Text = str_text(Index + 3)
        ' Digital rows are laid out from index 4, so output 4 is drawn at y=20 like analog output
        ' 0, and output 8 at y=140.
        Lbl_output(Index).Location = New Point(10, 20 + ((Index - 4) * 30))
        Lbl_output(Index).Size = New Size(60, 20)

        'Combobox eintragen
        Cmb_func_output(Index) = New ComboBox
        Cmb_func_output(Index).Name = CType(Index, String)
        Cmb_func_output(Index).Text = CType(Index, String)
        Cmb_func_output(Index).Location = New Point(75, 20 + ((Index - 4) * 30))
        Cmb_func_output(Index).Size = New Size(400, 20)
        Cmb_func_output(Index).DropDownStyle = Windows.Forms.ComboBoxStyle.DropDownList

        'Alle Digitalen Ausgangsfunktionen eintragen
        Cmb_func_output(Index).Items.Add(str_Cmb_func_output(0))            '-----kein Gerät eingestellt
        For i = 90 To 104
            If Len(str_Cmb_func_output(i)) > 0 Then
                Cmb_func_output(Index).Items.Add(str_Cmb_func_output(i))        'Eintrag in Liste hinzufügen
                Cmb_func_output(Index).SelectedIndex = 0                        '------------"--------
            End If
        Next

        ' The list is built from the blocks 90–104, 120–134 and 150–199, with single entries
        ' inserted after each block only for rows 4 and 6. Row 4 alone also gets 110, 111 and 112.
        If Index = 4 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(105))
        ElseIf Index = 6 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(106))
        End If

        If Index = 4 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(110))
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(111))
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(112))
        End If

        For i = 120 To 134
            If Len(str_Cmb_func_output(i)) > 0 Then
                Cmb_func_output(Index).Items.Add(str_Cmb_func_output(i))        'Eintrag in Liste hinzufügen
                Cmb_func_output(Index).SelectedIndex = 0                        '------------"--------
            End If
        Next

        If Index = 4 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(135))
        ElseIf Index = 6 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(136))
        End If

        For i = 150 To 199
            If Len(str_Cmb_func_output(i)) > 0 Then
                Cmb_func_output(Index).Items.Add(str_Cmb_func_output(i))        'Eintrag in Liste hinzufügen
                Cmb_func_output(Index).SelectedIndex = 0                        '------------"--------
            End If
        Next
        ' Rows 4 and 6 receive the same entries 200 and 201 here, where the earlier inserts gave
        ' each row its own entry.
        If Index = 4 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(200))
        ElseIf Index = 6 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(200))
        End If

        If Index = 4 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(201))
        ElseIf Index = 6 Then
            Cmb_func_output(Index).Items.Add(str_Cmb_func_output(201))
        End If

        AddHandler Cmb_func_output(Index).SelectedIndexChanged, AddressOf GroupBoxCmb_func_output_Selected
        fo_main.ToolTip1.SetToolTip(Cmb_func_output(Index), str_tooltip(2))

        '.......Ausgang setzen Button...........................
        Bt_set_output(Index) = New Button
        Bt_set_output(Index).Name = CType(Index, String)
        Bt_set_output(Index).Location = New Point(480, 20 + ((Index - 4) * 30))
        Bt_set_output(Index).Size = New Size(21, 21)
        Bt_set_output(Index).AutoSize = True

        fo_main.ToolTip1.SetToolTip(Bt_set_output(Index), str_tooltip(0))
        AddHandler Bt_set_output(Index).Click, AddressOf GroupBoxBt_set_output_Click
        Bt_set_output(Index).Image = New System.Drawing.Bitmap(My.Resources.speichern101)

        '........Sensor Info Button
        Bt_info_output(Index) = New Button
        Bt_info_output(Index).Name = CType(Index, String)
        Bt_info_output(Index).Location = New Point(505, 20 + ((Index - 4) * 30))
        Bt_info_output(Index).Size = New Size(21, 21)
        Bt_info_output(Index).AutoSize = True

        AddHandler Bt_info_output(Index).Click, AddressOf GroupBoxBt_info_output_Click
        Bt_info_output(Index).Image = New System.Drawing.Bitmap(My.Resources.info2)
        fo_main.ToolTip1.SetToolTip(Bt_info_output(Index), str_tooltip(3))
    End Function

    '--- Buttons Hauptfenster erzeugen ---------------------------------------------
    Public Function f_window_main_conf(ByVal Index As Integer) As Integer

        On Error Resume Next

        Bt_main_conf(Index) = New Button
        Bt_main_conf(Index).Name = CType(Index, String)
        ' Buttons step 80 pixels from x=160 on a fixed y=375, so index 3 lands at x=400.
        Bt_main_conf(Index).Location = New Point(160 + (Index * 80), 375)
        Bt_main_conf(Index).Size = New Size(77, 25)
        Bt_main_conf(Index).Text = str_main(Index)
        Bt_main_conf(Index).AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink

        AddHandler Bt_main_conf(Index).Click, AddressOf GroupBoxBt_main_conf_Click
    End Function

    '--- Click Buttons Hauptfenster auswerten
    Private Sub GroupBoxBt_main_conf_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Dim Index As Integer
        Dim Button As Button = CType(sender, Button)    'Index des gesendeten Objects auslesen
        ' This conversion runs before On Error Resume Next takes effect, so a Name that is not a
        ' number raises here rather than being skipped.
        Index = CType(Button.Name, Integer)
        On Error Resume Next

        Select Case Index
            Case 0      '......Einstellungen mittels kabelgebundener Programmierung laden
                ' fo_state gets state index 1 and dialog 7 before it is shown; fo_main.f_read runs
                ' only after the modal dialog closes.
                g_ui_state_index = 1
                g_ui_state_Dialog = 7
                fo_state.ShowDialog()
                fo_main.f_read()

            Case 1      '.....Ausgangs und Sensordaten von fo_set
                fo_main.f_read()

            Case 2      '....Einstellungen in fo_monitor
                ' Clears the selection left by an earlier set-button click before fo_monitor opens
                ' modally.
                g_ui_output_sel = 0          'Aktuellen Ausgang zurüksetzen
                fo_monitor.ShowDialog()

            Case 3
                fo_main.Close()
        End Select
    End Sub

    '-------------------------------------------------------------------
    '   Globale Sensorparameter senden
    '-------------------------------------------------------------------
    Public Function f_set_sensor() As Integer
        Dim i As Integer
        Dim j As Integer
        On Error Resume Next

        ' The bar gains 2 per sensor and ends at 30 after the 15 sensors 0 to 14.
        fo_state.progress_bar_state.Value = 0                         'Progressbar löschen

        For i = 0 To 14                                     'Alle Sensoren senden
            fo_state.progress_bar_state.Value = fo_state.progress_bar_state.Value + 2
            'Parameter des Sensors senden
            ui_buffer_usb_tx = LEARN_MANUEL
            ' Sensor numbers 0 to 14 give one hex digit, so the leading 0 makes the sensor byte
            ' two characters; 14 becomes 0E.
            ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(i)

            For j = 0 To 19
                ' Each of the 20 parameters becomes two hex characters. Values under 16 get a
                ' leading 0, so 10 gives 0A, while 255 gives FF unchanged.
                If 16 > ui_func_sensor(i, j) Then 'wenn es weniger als zwei Zeichen sind, dann eine 0 vorsetzen
                    ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(ui_func_sensor(i, j))
                Else
                    ui_buffer_usb_tx = ui_buffer_usb_tx & Hex(ui_func_sensor(i, j))
                End If
            Next
            ' A6 is put in front together with the payload length in bytes, Len/2, as hex. Here
            ' the 20 parameters alone are 40 characters, so the Else branch is taken; a
            ' 46-character payload gives 23 bytes and A617 in front.
            If 16 > Len(ui_buffer_usb_tx) Then
                ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
            Else
                ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
            End If
            ' Each sensor goes out as its own frame from the shared ui_buffer_usb_tx, which is
            ' rebuilt from the command at the top of the next pass.
            fo_main.f_USB_TX()
        Next
    End Function

    '-------------------------------------------------------------------
    '           Ausgangsfunktion auswählen
    '-------------------------------------------------------------------
    Private Sub GroupBoxCmb_func_output_Selected(ByVal sender As System.Object, ByVal e As EventArgs)
        Dim i As Integer
        Dim Cmb_sender As ComboBox = CType(sender, ComboBox)    'Index des gesendeten Objects auslesen
        i = CType(Cmb_sender.Name, Integer)
        On Error Resume Next

        ' These ten entries are the functions that occupy more than one output. They are only
        ' added to rows 0, 2, 4 and 6, so i+1 and i+2 stay within the nine slots.
        If Cmb_sender.Text = str_Cmb_func_output(75) Or Cmb_sender.Text = str_Cmb_func_output(76) Or Cmb_sender.Text = str_Cmb_func_output(105) Or _
        Cmb_sender.Text = str_Cmb_func_output(106) Or Cmb_sender.Text = str_Cmb_func_output(111) Or Cmb_sender.Text = str_Cmb_func_output(112) Or _
        Cmb_sender.Text = str_Cmb_func_output(135) Or Cmb_sender.Text = str_Cmb_func_output(136) Or Cmb_sender.Text = str_Cmb_func_output(200) Or _
        Cmb_sender.Text = str_Cmb_func_output(201) Then
            ' The following row must hold no function (SelectedIndex 0) and is then locked with a
            ' white background. Otherwise fo_state reports it with state index 2 and this row's
            ' choice is reset to 0.
            If Cmb_func_output(i + 1).SelectedIndex = 0 Then
                Cmb_func_output(i + 1).Enabled = False      '---------------------------Button disable
                Bt_set_output(i + 1).Enabled = False
                Cmb_func_output(i + 1).BackColor = Color.White
            Else                                            '---------kein Platz, Ausgang belegt
                g_ui_state_index = 2
                fo_state.ShowDialog()
                fo_state.Close()
                ' Resetting the selection raises SelectedIndexChanged again when the index
                ' changes, so this handler re-runs for the same row before Exit Sub is reached.
                Cmb_func_output(i).SelectedIndex = 0          '-----------Eingestellte Funktion löschen
                Exit Sub
            End If
            ' Only entry 112 takes a third row; choosing it on row 4 locks rows 5 and 6. The other
            ' multi-row entries re-enable i+2 if it holds no function.
            If Cmb_sender.Text = str_Cmb_func_output(112) Then
                If Cmb_func_output(i + 2).SelectedIndex = 0 Then
                    Cmb_func_output(i + 2).Enabled = False      '---------------------------Button disable
                    Bt_set_output(i + 2).Enabled = False
                    Cmb_func_output(i + 2).BackColor = Color.White
                Else                                            '---------kein Platz, Ausgang belegt
                    g_ui_state_index = 2
                    fo_state.ShowDialog()
                    fo_state.Close()
                    Cmb_func_output(i).SelectedIndex = 0          '-----------Eingestellte Funktion löschen
                    Exit Sub
                End If
            Else
                If Cmb_func_output(i + 2).SelectedIndex = 0 Then
                    Cmb_func_output(i + 2).Enabled = True      '---------------------------Button enable
                    Bt_set_output(i + 2).Enabled = True
                End If
            End If
        Else
            ' The limit keeps i+2 at 8 or below, the last slot of the arrays. i+2 is only freed
            ' while i+1 holds no function, since a function on i+1 may take i+2 itself.
            If i < 7 Then
                ' Choosing a single-row function frees the following row again; switching row 4
                ' away from entry 105 re-enables row 5 if it is still unset.
                If Cmb_func_output(i + 1).SelectedIndex = 0 Then
                    Cmb_func_output(i + 1).Enabled = True      '---------------------------Button enable
                    Bt_set_output(i + 1).Enabled = True
                End If
                If Cmb_func_output(i + 2).SelectedIndex = 0 And Cmb_func_output(i + 1).SelectedIndex = 0 Then
                    Cmb_func_output(i + 2).Enabled = True      '---------------------------Button enable
                    Bt_set_output(i + 2).Enabled = True
                End If
            End If
        End If
    End Sub

    '-------------------------------------------------------------------
    '           Ausgang konfigurieren
    '-------------------------------------------------------------------
    Private Sub GroupBoxBt_set_output_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Dim i As Integer
        Dim Index As Integer
        Dim Button As Button = CType(sender, Button)    'Index des gesendeten Objects auslesen
        Index = CType(Button.Name, Integer)
        On Error Resume Next

        ' Index and selection are stored globally before any dialog opens, so they hold this row's
        ' values while the modal dialog is shown.
        g_ui_output_index = Index                       'Index merken
        g_ui_output_sel = f_output_selected(Index)      'Selected sensor finden

        ' A selection value outside the ranges tested in its branch opens no dialog and changes
        ' nothing.
        If Index < 4 Then                   '------------------------threshold funktion sind nur für analog erlaubt
            ' 0 or &HFF from f_output_selected means no function. All 25 parameters of the output
            ' are cleared and fo_main.f_set_output is called instead of opening a dialog.
            If g_ui_output_sel = 0 Or g_ui_output_sel = &HFF Then       '----------Daten für deselect senden
                For i = 0 To 24
                    ui_func_output(g_ui_output_index, i) = 0
                Next
                fo_main.f_set_output()
            Else
                ' Analog ranges are 1–19 fo_sensor, 20–29 fo_fan, 30–59 fo_switch and 60–89
                ' fo_thermostat. Each dialog is shown modally and closed once it returns.
                If g_ui_output_sel > 0 And g_ui_output_sel < 20 Then            'Funktion Sensor ausgewählt
                    fo_sensor.ShowDialog()
                    fo_sensor.Close()

                ElseIf g_ui_output_sel > 19 And g_ui_output_sel < 30 Then      'Fan
                    fo_fan.ShowDialog()
                    fo_fan.Close()

                ElseIf g_ui_output_sel > 29 And g_ui_output_sel < 60 Then       'Switch
                    fo_switch.ShowDialog()
                    fo_switch.Close()

                ElseIf g_ui_output_sel > 59 And g_ui_output_sel < 90 Then       'Thermostat
                    fo_thermostat.ShowDialog()
                    fo_thermostat.Close()
                End If
            End If
        Else                            '----------------------------digitale Ausgangsfunktionen
            If g_ui_output_sel = 0 Or g_ui_output_sel = &HFF Then       '----------Daten für deselect senden
                For i = 0 To 24
                    ui_func_output(g_ui_output_index, i) = 0
                Next
                fo_main.f_set_output()
            Else
                ' Digital ranges are 90–109 and 120–149, both fo_thermostat, then 110–119 fo_fan,
                ' 150–179 fo_digital and 180–209 fo_switch.
                If g_ui_output_sel > 89 And g_ui_output_sel < 110 Then       'Thermostat
                    fo_thermostat.ShowDialog()
                    fo_thermostat.Close()

                ElseIf g_ui_output_sel > 109 And g_ui_output_sel < 120 Then      'Fan 
                    fo_fan.ShowDialog()
                    fo_fan.Close()

                ElseIf g_ui_output_sel > 119 And g_ui_output_sel < 150 Then      'Rollo 
                    fo_thermostat.ShowDialog()
                    fo_thermostat.Close()

                ElseIf g_ui_output_sel > 149 And g_ui_output_sel < 180 Then      'Digital Funktionen 
                    fo_digital.ShowDialog()
                    fo_digital.Close()

                ElseIf g_ui_output_sel > 179 And g_ui_output_sel < 210 Then      'Digital Funktionen 
                    fo_switch.ShowDialog()
                    fo_switch.Close()
                End If
            End If
        End If
    End Sub

    '-------------------------------------------------------------------
    '           Sensor Info
    '-------------------------------------------------------------------
    Private Sub GroupBoxBt_info_output_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Dim Index As Integer
        Dim Button As Button = CType(sender, Button)    'Index des gesendeten Objects auslesen
        ' No On Error Resume Next is set in this handler, so a failing conversion or dialog raises
        ' to the caller.
        Index = CType(Button.Name, Integer)

        ' g_ui_state_info is reset to 0 and the row stored before fo_info opens modally.
        g_ui_state_info = 0
        g_ui_output_index = Index           'Index merken
        fo_info.ShowDialog()                'Sensorinfo eines Ausgangs
        fo_info.Close()
    End Sub


    '------------------------------------------------------------------
    '   Monitor automatisch aktivieren
    '       Aktuelle Sensordaten eines Sensors lesen und speichern
    '------------------------------------------------------------------
    Public Function f_read_sensor_data(ByVal Index As Integer) As Integer
      Dim i As Integer
      On Error Resume Next

        ui_buffer_usb_tx = READ_DATA_SENSOR         'Aktuellen Sensorstatus anfordern
        ' Indexes 0 to 15 become two hex characters with the leading 0, so 5 gives 05; 16 and
        ' above would give three.
        ui_buffer_usb_tx = ui_buffer_usb_tx & "0" & Hex(Index)
        ' The length prefix is built as in f_set_sensor; a 4-character payload has 2 bytes and
        ' gets A602 in front.
        If 16 > Len(ui_buffer_usb_tx) Then
            ui_buffer_usb_tx = "A60" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx
        Else
            ui_buffer_usb_tx = "A6" & Hex(Len(ui_buffer_usb_tx) / 2) & ui_buffer_usb_tx    'nach DLE anzahl der Folgebytes eintragen
        End If
        fo_main.f_USB_TX()

        ' The reply is read straight from ui_buffer_usb_rx once f_USB_TX returns, so the values
        ' are whatever that buffer holds at that moment. Bytes 4 to 7 fill sensor slots 0 to 3,
        ' and byte 8 fills this sensor's failure entry.
        For i = 0 To 3                                  'Daten in Datenpool eintragen
            g_ui_Data_sensor(Index, i) = CStr(ui_buffer_usb_rx(i + 4))
        Next
        g_ui_Data_failure(Index) = CStr(ui_buffer_usb_rx(8))
    End Function

End Module
