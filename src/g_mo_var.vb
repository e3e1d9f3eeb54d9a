''' <summary>
''' Keeps the program-wide state as public module fields: byte tables per output and per sensor, a
''' receive buffer and a transmit string, selection and status flags, the command codes written as
''' two-character hexadecimal text, and the localized text tables that forms read for labels, lists
''' and messages. f_initilal resets the 29 transmit data bytes to "00" and the odd entries of the
''' monitor scale to 255. f_language picks one of four language branches from the first two letters
''' of the current UI culture name. It picks device-specific list entries from characters 19 to 24
''' of g_mo_FTDI.FT_EEPROM_Description, and uses its index argument, plus g_ui_output_sel when index
''' is 2, to choose which parameter captions to write. Neither function clears the arrays first, so
''' a slot a call does not assign keeps the text of an earlier call or stays Nothing, and the
''' device-specific entries reflect the description held at the moment of the call.
''' </summary>
Module g_mo_var
    ''' <summary>
    ''' Holds 51 received integers, indexes 0 to 50, the same width as one row of ui_func_output or
    ''' ui_func_sensor, so a received data string fits a row element by element. Reading or writing
    ''' index 51 or a negative index raises IndexOutOfRangeException.
    ''' </summary>
    Public ui_buffer_usb_rx(0 To 50) As Integer         'Buffer Arrays

    Public ui_buffer_usb_tx As String                   'Datenstring, der an den SRC-ADO gesendet wird

    ''' <summary>
    ''' Addressed as (output, byte): the first index runs 0 to 8 and lines up with g_ui_output_value
    ''' and g_scale_data, the second runs 0 to 50 and lines up with ui_buffer_usb_rx. Example: byte
    ''' 3 of output 2 is ui_func_output(2, 3). Every entry starts at 0 because module-level Integer
    ''' arrays are zero-initialized.
    ''' </summary>
    Public ui_func_output(0 To 8, 0 To 50) As Integer   '2 Dimensionales Array: 9 Zeilen (für 8 Ausgänge von 0 bis 8) 
    '                                                   über 51 Spalten (Datenstring der für jeden Ausgang hinterlegt ist)
    Public g_ui_output_value(0 To 8) As Integer         'Inhalt des aktuellen Ausgangswertes für alle Kanäle
    ''' <summary>
    ''' Parallel to ui_check_output_exist and ui_check_output_exist_range: all three use indexes 0
    ''' to 25, so entry i in each belongs to the same item. Decimal holds values such as 2.5 or 0.1
    ''' exactly in base ten, so comparing voltage bounds for overlap is not disturbed by binary
    ''' rounding.
    ''' </summary>
    Public ui_check_output(0 To 25) As Decimal          'Hilfsarray der Ausgangsspannungen
    ''' <summary>
    ''' Boolean entries start False, as do those of the range array below; f_initilal does not reset
    ''' either, so they hold only what the output check itself stores.
    ''' </summary>
    Public ui_check_output_exist(0 To 25) As Boolean    'Wenn Ausgang überprüft wird ob er schon verwendet wird
    Public ui_check_output_exist_range(0 To 25) As Boolean '-> Dann wird noch zusätzlich die Überlappung des
    '                                                      Spannungsbereichs kontrolliert

    Public ui_sensor_ID(0 To 15) As String              'Für bis zu 15 Sensoren jeweils die eigene ID
    ''' <summary>
    ''' Indexes 0 to 15 give 16 sensor slots, the same range as ui_sensor_ID, g_ui_Data_sensor and
    ''' g_ui_Data_failure, so one sensor number addresses its ID, its function bytes, its info
    ''' strings and its failure setting. The 51-wide second dimension matches ui_buffer_usb_rx.
    ''' </summary>
    Public ui_func_sensor(0 To 15, 0 To 50) As Integer  'Datenbytes einer Funktion für den Sensor i
    ''' <summary>
    ''' Five string fields per sensor, columns 0 to 4. String array elements start as Nothing rather
    ''' than as an empty string, so a reader that compares or measures a slot before anything
    ''' assigned it gets Nothing.
    ''' </summary>
    Public g_ui_Data_sensor(0 To 15, 0 To 4) As String  'Hilfsarray für die Übertragung der Sensor Informationen   
    ''' <summary>
    ''' Indexed 0 to 15 like the other sensor arrays; each entry is Nothing until a failure
    ''' behaviour string is stored for that sensor.
    ''' </summary>
    Public g_ui_Data_failure(0 To 15) As String         'Verhalten des Ausganges bei Sensorfehler
    ''' <summary>
    ''' Has to stay within 0 to 15 whenever it indexes the sensor arrays above; 16 or a negative
    ''' value raises IndexOutOfRangeException. It starts at 0.
    ''' </summary>
    Public ui_sensor_index As Integer                   'bei Laden des Sensor-Panels: Index für die Sensor-ID
    ''' <summary>
    ''' Nine entries, 0 to 8. After f_initilal, entries 0 and 1 hold 0 and 255, as do 2 and 3, 4 and
    ''' 5, and 6 and 7; entry 8 is not touched by that function and keeps its starting 0 or any
    ''' later value.
    ''' </summary>
    Public g_scale_data(0 To 8) As Integer              'Umrechnung der SRC-ADO Werte für Anzeige in PC-Software

    ''' <summary>
    ''' 29 slots, indexes 0 to 28, each holding text rather than a number. f_initilal fills every
    ''' slot with "00", the same two-character form as the command codes such as "93", so a string
    ''' built from these slots keeps two characters per byte.
    ''' </summary>
    Public ui_tx_Data_byte(0 To 28) As String           'Datenbytes der jeweiligen Funktion
    '-> Datenstring für die spätere Monitorübersicht!
    Public g_ui_output_index As Integer                 'Feststellen welcher Kanal gerade ausgewählt ist
    ''' <summary>
    ''' f_language reads this when called with index 2: a value of 1 selects the °C parameter
    ''' captions, 4 the lx captions, and any other value, including the starting 0, the Bit
    ''' captions.
    ''' </summary>
    Public g_ui_output_sel As Integer                   'Feststellen der aktuellen Funktion in welcher der Ausgang ist

    Public g_ui_sensor_sel As Integer                   'Sensor für welchen eine Funktion ausgewählt wurde

    ''' <summary>
    ''' These markers are Integers rather than Booleans, so a caller can keep more than two states
    ''' in them; each begins at 0 when the program starts, and neither function in this module
    ''' changes them.
    ''' </summary>
    Public g_ui_state_Dialog As Integer                 'Merker, ob ein Fehler bereits angezeigt wurde
    Public g_ui_state_index As Integer                  'Merker, welche Funktion gewünscht ist

    Public g_ui_state_info As Integer                   'Merker, dass nur 1 Statusnachricht angezeigt wird

    Public g_ui_flag_output As Integer                  'Merker für die Auswahl der Funktionen
    Public g_open_error As Integer                      'Merker für einen Verbindungsfehler

    Public g_device As Integer                          'device Merker

    ''' <summary>
    ''' flag_read starts False; ui_channel and DeviceCount start at 0, like the other numeric fields
    ''' of this module.
    ''' </summary>
    Public flag_read As Boolean
    Public ui_channel As Integer
    Public DeviceCount As Integer

    ''' <summary>
    ''' Declared before the enum it uses, which VB allows inside a module. Its starting value is
    ''' read_none, because an enum field starts at 0 and read_none is defined as 0.
    ''' </summary>
    Public read_mode As ui_read_mode                    'Modus erkennen, damit Daten zugeordnet werden können
    ''' <summary>
    ''' Only read_none gets an explicit value; the following members count up from it, so
    ''' read_output is 1 and read_sensor is 2. Code that stores or compares the raw integers depends
    ''' on this order, and inserting a member between them would shift the later values.
    ''' </summary>
    Public Enum ui_read_mode
        read_none = 0
        read_output
        read_sensor
    End Enum

    ''' <summary>
    ''' f_language sets one of four paths, ending in ger, rus, fr or eng according to the culture.
    ''' Each begins with a backslash and has no drive, so it names a location relative to some base
    ''' directory rather than a complete path. Before f_language runs, the field is Nothing.
    ''' </summary>
    Public g_Dokumentationsdatei As String              'Format: "\Doc\eine_datei.pdf"

    'Aktion SET - erster Datenbyte - Auflistung der Operation
    Public LEARN_SENSOR As String = "91"
    ''' <summary>
    ''' The operation codes are two-character strings, not numbers, matching the "00" text form of
    ''' ui_tx_Data_byte. They are Public fields, not Const, so they can be reassigned at run time,
    ''' and every later reader sees the changed value.
    ''' </summary>
    Public LEARN_MANUEL As String = "92"
    Public SET_OUTPUT As String = "93"
    Public READ_OUTPUT As String = "94"
    Public DELETE_SENSOR As String = "95"

    Public READ_SENSOR As String = "96"
    Public TEST_OUTPUT As String = "97"


    ''' <summary>
    ''' The codes "91" to "99" are all distinct, so comparing a first data byte against them matches
    ''' at most one operation.
    ''' </summary>
    Public READ_DATA_SENSOR As String = "98"
    Public READ_DATA_OUTPUT As String = "99"

    ''' <summary>
    ''' The letter C shows that these codes are hexadecimal text. Converting any of them to a byte
    ''' has to use base 16: a decimal parse of "9C" fails, and a decimal parse of "93" gives
    ''' ninety-three rather than the hexadecimal value.
    ''' </summary>
    Public NOTHING_TO_DO As String = "9C"  'Nichts zu tun - Operation erforderlich um Push Mode anzusprechen
    '----------------------------------------------------------------------------------

    Public ui_telegram As String

    'Sprachtexte
    Public str_Cmb_func_output(0 To 255) As String
    ''' <summary>
    ''' Both lists have slots 0 to 255, one per possible byte value, so a function or device code
    ''' read as a byte can index them directly. f_language fills only selected slots, such as 0, 1
    ''' to 5 and 255; every other slot holds Nothing or the text from an earlier call.
    ''' </summary>
    Public str_cmb_device(0 To 255) As String
    ''' <summary>
    ''' Thirteen slots each, 0 to 12. f_language writes str_test 0 to 11, str_state 0 to 9, str_main
    ''' 0 to 3, str_info 0 to 4 and str_fo_sensor 0 only; the remaining slots stay Nothing.
    ''' </summary>
    Public str_test(0 To 12) As String
    Public str_state(0 To 12) As String
    Public str_main(0 To 12) As String
    Public str_info(0 To 12) As String
    Public str_fo_sensor(0 To 12) As String
    ''' <summary>
    ''' Twenty-six slots each. The highest slots f_language writes are 22 in str_sensor_parameter,
    ''' 15 in str_text, 14 in str_sensor_individuell, 9 in str_tooltip and 7 in str_sensor.
    ''' str_sensor_parameter is shared by the branches for index 2 and 5 to 8, so each call only
    ''' replaces the slots its branch names.
    ''' </summary>
    Public str_sensor_parameter(0 To 25) As String
    Public str_sensor_individuell(0 To 25) As String
    Public str_sensor(0 To 25) As String
    Public str_text(0 To 25) As String
    Public str_tooltip(0 To 25) As String

    '######################################################################################
    'Funktion zur Festlegung aller Startparameter
    Public Function f_initilal() As Integer

        ' Resets ui_tx_Data_byte and sets the monitor's upper scale limits. There is no Return
        ' statement, so the function always returns 0.
        Dim i As Integer

        'Definition der Datenbyte auf 0x00
        For i = 0 To 28
            ' Runs over all 29 slots, 0 to 28, so no transmit data byte keeps a value from before
            ' the call.
            ui_tx_Data_byte(i) = "00"
        Next i

        'Obere Grenzen der Monitor-Skalierung (ungerade Indizes) auf 255
        For i = 1 To 7 Step 2
            ' Step 2 from 1 to 7 visits 1, 3, 5 and 7, four entries; entries 0, 2, 4, 6 and 8 are
            ' skipped and keep their values.
            g_scale_data(i) = 255
        Next i

    End Function

    '######################################################################################
    'Ausgabe der Dokumentationsdatei - Texte anpassen
    Public Function f_language(ByVal index As Integer) As Integer

        ' Any run-time error raised in the body is skipped and execution continues with the next
        ' statement, so a failure can leave some texts unassigned without any message. The
        ' function has no Return statement and so returns the Integer default 0.
        On Error Resume Next

        'Texte für alle Ausgänge der Funktion show_state
        str_text(3) = "AO1"
        str_text(4) = "AO2"
        str_text(5) = "AO3"
        str_text(6) = "AO4"
        str_text(7) = "DO1"
        str_text(8) = "DO2"
        str_text(9) = "DO3"
        str_text(10) = "DO4"

        ' CurrentUICulture.ToString() gives a culture name such as "de-DE" or "de-AT"; Left with
        ' length 2 keeps "de", so every German variant takes this branch. A name like "en-US" or
        ' "es-ES" matches none of the first three tests and falls to the final English branch, as
        ' does the invariant culture, whose name is empty.
        If Left(System.Globalization.CultureInfo.CurrentUICulture.ToString(), 2) = "de" Then

            '------------------------------------------------------------------------------------------------------------------
            g_Dokumentationsdatei = "\Doc\src_ado_ger.pdf"

            '----------------------------------------------------------------------------------
            'Texte für die Funktion show_state
            str_text(2) = "Keine Verbindung zwischen SRC-ADO und PC hergestellt!"

            ' Slots 11 to 15 hold status phrases; together with slot 2 set just before and slots 3
            ' to 10 from the common part, str_text 2 to 15 are now filled. Slots 0 and 1 are
            ' written only when index is 5.
            str_text(11) = "Analoger Ausgang"
            str_text(12) = "Digitaler Ausgang"
            str_text(13) = "Kühlung aus"
            str_text(14) = "Frostbetrieb / Kühlung aus"
            str_text(15) = "Falsche Version."
            '---------------------------------------------------------------------------------------------------------------------
            'Drop down Listen
            'Ausgangsfunktionen welche als String in das Drop down Menü übertragen werden
            'Compact Modul T2
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then

                ' Mid is 1-based, so Mid(description, 23, 2) compares characters 23 and 24.
                ' Example: a description whose 23rd and 24th characters are "T2" gets this list,
                ' "T3" gets the next one, and any other pair gets the last list. If the
                ' description has fewer than 23 characters, Mid returns an empty string and the
                ' last list is used.
                str_Cmb_func_output(0) = "Nicht belegt"
                str_Cmb_func_output(255) = "Nicht belegt"

                str_Cmb_func_output(1) = "Sensor - Temperatur"
                str_Cmb_func_output(2) = "Sensor - relative Feuchte"
                str_Cmb_func_output(3) = "Sensor - Sollwert"
                str_Cmb_func_output(4) = "Sensor - Helligkeit"
                str_Cmb_func_output(5) = "Sensor - Individuell"
                ' Slot 20 is written only in the T2 list. Since nothing clears
                ' str_Cmb_func_output, a slot set by an earlier call with a T2 description remains
                ' when a later call sees a different description.
                str_Cmb_func_output(20) = "Stetiger - FanCoil"

                ' Slots 62 and 92 appear only in the T2 list; the T3 and fallback lists fill 60,
                ' 61, 75, 76, 90, 91, 105 and 106 for the PI entries.
                str_Cmb_func_output(60) = "Regler - PI Heizen"
                str_Cmb_func_output(61) = "Regler - PI Kühlen"
                str_Cmb_func_output(62) = "Regler - PI Heizen/Kühlen – ChangeOver"
                str_Cmb_func_output(75) = "Regler - PI Heizen/Kühlen – AO1/AO2"
                str_Cmb_func_output(76) = "Regler - PI Heizen/Kühlen – AO3/AO4"
                str_Cmb_func_output(90) = "Regler - PI Heizen mit PWM-Verhalten"
                str_Cmb_func_output(91) = "Regler - PI Kühlen mit PWM-Verhalten"
                str_Cmb_func_output(92) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten – ChangeOver"
                str_Cmb_func_output(105) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten – DO1/DO2"
                str_Cmb_func_output(106) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten - DO3/DO4"

                ' Slots 110 to 112 follow one another for the stage counts 1 to 3, so stage n sits
                ' at slot 109 plus n; like slot 20 they occur only in the T2 list.
                str_Cmb_func_output(110) = "1-Stufiger FanCoil"
                str_Cmb_func_output(111) = "2-Stufiger FanCoil"
                str_Cmb_func_output(112) = "3-Stufiger FanCoil"

                str_Cmb_func_output(150) = "Sensor - Meldekontakt"
                str_Cmb_func_output(151) = "Sensor - Individuell"
                str_Cmb_func_output(180) = "Schalten - 1-Tasten Bedienung"
                str_Cmb_func_output(181) = "Schalten - 2-Tasten Bedienung"
                ' Slots 200 and 201 are filled in the T2 and fallback lists but not in the T3
                ' list.
                str_Cmb_func_output(200) = "Jalousie"
                str_Cmb_func_output(201) = "Rollladen"

            Else
                'Compact Modul T3
                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then

                    ' The T3 list starts with the same slots 0, 255 and 1 to 5, then adds 30, 31,
                    ' 182 and 183, which the German T2 list does not fill, and omits 20, 62, 92,
                    ' 110 to 112, 120, 121, 135, 136, 200 and 201.
                    str_Cmb_func_output(0) = "Nicht belegt"
                    str_Cmb_func_output(255) = "Nicht belegt"

                    str_Cmb_func_output(1) = "Sensor - Temperatur"
                    str_Cmb_func_output(2) = "Sensor - relative Feuchte"
                    str_Cmb_func_output(3) = "Sensor - Sollwert"
                    str_Cmb_func_output(4) = "Sensor - Helligkeit"
                    str_Cmb_func_output(5) = "Sensor - Individuell"

                    str_Cmb_func_output(30) = "Dimmen - 1-Tasten Bedienung"
                    str_Cmb_func_output(31) = "Dimmen - 2-Tasten Bedienung"

                    str_Cmb_func_output(60) = "Regler - PI Heizen"
                    str_Cmb_func_output(61) = "Regler - PI Kühlen"
                    str_Cmb_func_output(75) = "Regler - PI Heizen/Kühlen – AO1/AO2"
                    str_Cmb_func_output(76) = "Regler - PI Heizen/Kühlen – AO3/AO4"
                    str_Cmb_func_output(90) = "Regler - PI Heizen mit PWM-Verhalten"
                    str_Cmb_func_output(91) = "Regler - PI Kühlen mit PWM-Verhalten"
                    str_Cmb_func_output(105) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten – DO1/DO2"
                    str_Cmb_func_output(106) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten - DO3/DO4"

                    str_Cmb_func_output(150) = "Sensor - Meldekontakt"
                    str_Cmb_func_output(151) = "Sensor - Individuell"

                    str_Cmb_func_output(180) = "Schalten - 1-Tasten Bedienung"
                    str_Cmb_func_output(181) = "Schalten - 2-Tasten Bedienung"
                    ' Slots 182 and 183 carry the same captions as 30 and 31, so those two texts
                    ' are reachable under both codes.
                    str_Cmb_func_output(182) = "Dimmen - 1-Tasten Bedienung"
                    str_Cmb_func_output(183) = "Dimmen - 2-Tasten Bedienung"
                Else

                    ' The fallback list, used when characters 23 and 24 are neither "T2" nor "T3",
                    ' contains every slot of the T3 list plus 120, 121, 135, 136, 200 and 201.
                    str_Cmb_func_output(0) = "Nicht belegt"
                    str_Cmb_func_output(255) = "Nicht belegt"

                    str_Cmb_func_output(1) = "Sensor - Temperatur"
                    str_Cmb_func_output(2) = "Sensor - relative Feuchte"
                    str_Cmb_func_output(3) = "Sensor - Sollwert"
                    str_Cmb_func_output(4) = "Sensor - Helligkeit"
                    str_Cmb_func_output(5) = "Sensor - Individuell"

                    str_Cmb_func_output(30) = "Dimmen - 1-Tasten Bedienung"
                    str_Cmb_func_output(31) = "Dimmen - 2-Tasten Bedienung"

                    str_Cmb_func_output(60) = "Regler - PI Heizen"
                    str_Cmb_func_output(61) = "Regler - PI Kühlen"
                    str_Cmb_func_output(75) = "Regler - PI Heizen/Kühlen – AO1/AO2"
                    str_Cmb_func_output(76) = "Regler - PI Heizen/Kühlen – AO3/AO4"
                    str_Cmb_func_output(90) = "Regler - PI Heizen mit PWM-Verhalten"
                    str_Cmb_func_output(91) = "Regler - PI Kühlen mit PWM-Verhalten"
                    str_Cmb_func_output(105) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten – DO1/DO2"
                    str_Cmb_func_output(106) = "Regler - PI Heizen/Kühlen mit PWM-Verhalten - DO3/DO4"

                    ' Slots 120, 121, 135 and 136 are filled only on this fallback path; with a T2
                    ' or T3 description they keep whatever an earlier call stored, or Nothing.
                    str_Cmb_func_output(120) = "Regler - Zweipunkt Heizen"
                    str_Cmb_func_output(121) = "Regler - Zweipunkt Kühlen"
                    str_Cmb_func_output(135) = "Regler - Zweipunkt Heizen/Kühlen - DO1/DO2"
                    str_Cmb_func_output(136) = "Regler - Zweipunkt Heizen/Kühlen - DO3/DO4"

                    str_Cmb_func_output(150) = "Sensor - Meldekontakt"
                    str_Cmb_func_output(151) = "Sensor - Individuell"

                    str_Cmb_func_output(180) = "Schalten - 1-Tasten Bedienung"
                    str_Cmb_func_output(181) = "Schalten - 2-Tasten Bedienung"
                    str_Cmb_func_output(182) = "Dimmen - 1-Tasten Bedienung"
                    str_Cmb_func_output(183) = "Dimmen - 2-Tasten Bedienung"

                    str_Cmb_func_output(200) = "Jalousie"
                    str_Cmb_func_output(201) = "Rollladen"
                End If
            End If

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'In der Button Liste der Main Funktion!
            str_main(0) = "Übernehmen"
            ' str_main slots 0 to 3 hold the four main button captions in every language branch;
            ' slots 4 to 12 are never written by this function.
            str_main(1) = "Auslesen"
            str_main(2) = "Monitor"
            str_main(3) = "Ende"

            'In der Dropbox Liste für die Geräteauswahl!
            str_cmb_device(0) = "Nicht belegt"
            ' Slots 0 and 255 get the same text, covering both the lowest and the highest byte
            ' value with the unused entry.
            str_cmb_device(255) = "Nicht belegt"
            str_cmb_device(1) = "Raumbediengerät SR04 / SR06 / SR07"

            'Nur bei Compact Modul T2
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                ' Slot 2 is filled only for a T2 description, using the same characters 23 and 24
                ' as the function lists.
                str_cmb_device(2) = "Raumbediengerät SR04 / SR06 / SR07 MS ChangeOver"
            End If

            str_cmb_device(30) = "Raumbediengerät mit rel. Feuchte SR04rH"
            ' The device slots from here on, apart from 93 to 95, do not depend on the
            ' description, so every German call writes them the same way.
            str_cmb_device(60) = "Außentemperaturfühler SR65"
            str_cmb_device(61) = "Anlegetemperaturfühler SR65 VFG"
            str_cmb_device(62) = "Luftkanaltemperaturfühler SR65 AKF"
            str_cmb_device(63) = "Kabeltemperaturfühler SR65 TF"
            str_cmb_device(90) = "Digitalmodul SR65 DI Nachtabsenkung"
            str_cmb_device(91) = "Bewegungsmelder SR PIR 360°"
            str_cmb_device(92) = "Funkstuhl"

            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(93) = "SR65 DI ChangeOver 0 Heizen 1 Kühlen"
            End If

            ' This test reads characters 19 to 21, separate from the T2 and T3 check on 23 and 24,
            ' so both can hold at once. Example: a description with "3.1" at 19 and "T2" at 23
            ' fills slots 2, 93, 94 and 95; "3.1" with "T3" fills 94 and 95 only.
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 19, 3) = "3.1" Then
                str_cmb_device(94) = "Kartenschalter SR-KCS"
                str_cmb_device(95) = "Kartenschalter SR-KCS Freigabe"
            End If

            ' Device slots come in groups: 1 to 2, 30, 60 to 63, 90 to 95, 120 to 122, 150 to 156,
            ' 180 to 181 and 200 to 201; the slots between groups are never filled.
            str_cmb_device(120) = "Fenster-/Türkontakt SRW01"
            str_cmb_device(121) = "SecuSignal Zu / Auf - Gekippt"
            str_cmb_device(122) = "SecuSignal Zu / Auf"
            str_cmb_device(150) = "Wippe 1"
            str_cmb_device(151) = "Wippe 2"
            str_cmb_device(152) = "Taste 1"
            str_cmb_device(153) = "Taste 2"
            str_cmb_device(154) = "Taste 3"
            str_cmb_device(155) = "Taste 4"
            str_cmb_device(156) = "Funkschalter / Funktimer"
            str_cmb_device(180) = "Universal 1-Byte-Sensor"
            str_cmb_device(181) = "Universal 4-Byte-Sensor"
            str_cmb_device(200) = "SR-MDS"
            str_cmb_device(201) = "SR65-LI"

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Keine Änderung des Sensors möglich
            str_fo_sensor(0) = "Unverändert"

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Statustexte
            str_state(0) = "Bitte warten - Daten werden ausgelesen!"
            ' str_state uses slots 0 to 9 in each language; slot 5 is phrased as a question, the
            ' others are status or error messages.
            str_state(1) = "Bitte warten - Daten werden übertragen!"
            str_state(2) = "Ausgang belegt!"
            str_state(3) = "Falsche Software Version! Bitte benutzen Sie Version 2"
            str_state(4) = "Keine Kommunikation! Bitte SRC-ADO anschließen!"
            str_state(5) = "Wollen Sie das Gerät in den Auslieferungszustand setzen und alle Ausgänge und Sensoren löschen?"
            str_state(6) = "Kein Gerätetyp ausgewählt!"
            str_state(7) = "Bitte Lerntaste am Sensor drücken!"
            str_state(8) = "Messbereichsüberschreitung, bitte wählen Sie einen kleineren Offset!"
            str_state(9) = "Sensor ist anderen Ausgängen zugeordnet!"

            'Monitor Beschriftungen
            str_sensor(0) = "Kanal"
            ' str_sensor 0 to 7 are the monitor column headings, the last four naming data bytes 0
            ' to 3 in the same order as str_info 0 to 3 written for index 4.
            str_sensor(1) = "Auswahl"
            str_sensor(2) = "Gerätetyp"
            str_sensor(3) = "Sensor-ID"
            str_sensor(4) = "Data Byte 0"
            str_sensor(5) = "Data Byte 1"
            str_sensor(6) = "Data Byte 2"
            str_sensor(7) = "Data Byte 3"

            str_tooltip(0) = "Ausgang konfigurieren"
            str_tooltip(1) = "Sensor einlernen"
            str_tooltip(2) = "Ausgangsfunktion wählen"
            str_tooltip(3) = "Ausgangswert"
            str_tooltip(4) = "Gerätetyp auswählen"
            str_tooltip(5) = "Sensor den Ausgang zurordnen"
            str_tooltip(6) = "Sensor löschen"
            str_tooltip(7) = "Sensor Informationen"
            str_tooltip(8) = "Zum Auslesen des Sensors Haken aktivieren!"
            'Begriffserklärung hinter hintergrundbild!
            str_tooltip(9) = "Anzeige des zuletzt empfangenen Wertes"

            '-------------------------------------------------------------------------------------------------------------------------------------------------------
            'Texte für die Taste Parameter in 14 Funktionen
            If index = 1 Then


            ElseIf index = 2 Then

                'Für alle Funktionen welche einen analogen Sensorwert in mit einem Byte haben
                If g_ui_output_sel = 1 Then

                    ' From here the index argument decides which captions are added: 2 sensor
                    ' scaling captions, 3 test buttons, 4 info captions, 5 controller captions, 6
                    ' switching captions, 7 dimming captions, 8 fan stage captions. Index 1 has an
                    ' empty branch, and a value outside 1 to 8 matches no branch, so both add
                    ' nothing beyond the texts written earlier.
                    str_sensor_parameter(0) = ""
                    str_sensor_parameter(1) = "Spannung / Sensor Ausfall: Ausgang"
                    str_sensor_parameter(2) = "Sensor-Auswertung:"
                    str_sensor_parameter(3) = "Auswahl Datenbyte:"
                    ' Slot 4 is written for the °C and Bit variants but not for the lx variant, so
                    ' after an lx call it still holds whatever an earlier call left there.
                    str_sensor_parameter(4) = "Temperatur - Offset [°C]:"

                    ' Index 2 leaves slots 5, 6, 9 and 10 untouched, so they keep captions from
                    ' earlier calls with index 5 to 8.
                    str_sensor_parameter(7) = "Untere Ausgangsspg. [V]:"
                    str_sensor_parameter(8) = "Obere Ausgangsspg. [V]:"

                    str_sensor_parameter(11) = "Unterer Messbereich [°C]:"
                    str_sensor_parameter(12) = "Oberer Messbereich [°C]:"
                    str_sensor_parameter(13) = "Untere Skalierung [°C]:"
                    str_sensor_parameter(14) = "Obere Skalierung [°C]:"

                Else
                    'Für alle Funktionen welche einen analogen Sensorwert in mit vier Byte haben
                    If g_ui_output_sel = 4 Then
                        ' Example: a call with index 2 and g_ui_output_sel equal to 4 writes slots
                        ' 0 to 3, 7, 8 and 11 to 14, ten slots in all, with the range captions in
                        ' lx.
                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "Spannung / Sensor Ausfall: Ausgang"
                        str_sensor_parameter(2) = "Sensor-Auswertung:"
                        str_sensor_parameter(3) = "Auswahl Datenbyte:"

                        str_sensor_parameter(7) = "Untere Ausgangsspg. [V]:"
                        str_sensor_parameter(8) = "Obere Ausgangsspg. [V]:"

                        str_sensor_parameter(11) = "Unterer Messbereich [lx]:"
                        str_sensor_parameter(12) = "Oberer Messbereich [lx]:"
                        str_sensor_parameter(13) = "Untere Skalierung [lx]:"
                        str_sensor_parameter(14) = "Obere Skalierung [lx]:"

                    Else

                        'bei allen anderen Funktion gilt Bit!
                        str_sensor_parameter(0) = ""
                        ' The Bit variant matches the °C variant slot for slot, eleven slots in
                        ' all, except that slots 11 to 14 carry [Bit] instead of [°C].
                        str_sensor_parameter(1) = "Spannung / Sensor Ausfall: Ausgang"
                        str_sensor_parameter(2) = "Sensor-Auswertung:"
                        str_sensor_parameter(3) = "Auswahl Datenbyte:"
                        str_sensor_parameter(4) = "Temperatur - Offset [°C]:"

                        str_sensor_parameter(7) = "Untere Ausgangsspg. [V]:"
                        str_sensor_parameter(8) = "Obere Ausgangsspg. [V]:"

                        str_sensor_parameter(11) = "Unterer Messbereich [Bit]:"

                        str_sensor_parameter(12) = "Oberer Messbereich [Bit]:"

                        str_sensor_parameter(13) = "Untere Skalierung [Bit]:"
                        str_sensor_parameter(14) = "Obere Skalierung [Bit]:"
                    End If
                End If

                'Für Funktion Sensor - 0x05 Individuell - als Hintergrundtexte
                str_sensor_individuell(0) = "Unterer Wertebereich 1 [Bit]:"
                ' The 15 slots form five groups of three: lower bound, upper bound and output
                ' voltage. Group k uses slots 3(k-1), 3(k-1)+1 and 3(k-1)+2, so group 3 is slots
                ' 6, 7 and 8. They are written on every index 2 call whatever g_ui_output_sel
                ' holds.
                str_sensor_individuell(1) = "Oberer Wertebereich 1 [Bit]:"
                str_sensor_individuell(2) = "Ausgangsspannung 1 [V]:"

                str_sensor_individuell(3) = "Unterer Wertebereich 2 [Bit]:"
                str_sensor_individuell(4) = "Oberer Wertebereich 2 [Bit]:"
                str_sensor_individuell(5) = "Ausgangsspannung 2 [V]:"

                str_sensor_individuell(6) = "Unterer Wertebereich 3 [Bit]:"
                str_sensor_individuell(7) = "Oberer Wertebereich 3 [Bit]:"
                str_sensor_individuell(8) = "Ausgangsspannung 3 [V]:"

                str_sensor_individuell(9) = "Unterer Wertebereich 4 [Bit]:"
                str_sensor_individuell(10) = "Oberer Wertebereich 4 [Bit]:"
                str_sensor_individuell(11) = "Ausgangsspannung 4 [V]:"

                str_sensor_individuell(12) = "Unterer Wertebereich 5 [Bit]:"
                str_sensor_individuell(13) = "Oberer Wertebereich 5 [Bit]:"
                str_sensor_individuell(14) = "Ausgangsspannung 5 [V]:"

            ElseIf index = 3 Then
                'Texte für das Testen der digitalen Ausgänge in der Taste-Ausgang
                str_test(0) = "Setzen"
                ' The twelve labels form three runs of four, slots 0 to 3, 4 to 7 and 8 to 11, so
                ' the label in slot n has its partners in slots n+4 and n+8.
                str_test(1) = "Setzen"
                str_test(2) = "Setzen"
                str_test(3) = "Setzen"

                str_test(4) = "EIN"
                str_test(5) = "EIN"
                str_test(6) = "EIN"
                str_test(7) = "EIN"

                str_test(8) = "AUS"
                str_test(9) = "AUS"
                str_test(10) = "AUS"
                str_test(11) = "AUS"

                'Hintergrundtexte!
            ElseIf index = 4 Then

                ' Slots 0 to 3 name data bytes 0 to 3 in order, and slot 4 the output.
                str_info(0) = "Daten Byte 0:"
                str_info(1) = "Daten Byte 1:"
                str_info(2) = "Daten Byte 2:"
                str_info(3) = "Daten Byte 3:"
                str_info(4) = "Ausgang:"

            ElseIf index = 5 Then

                ' Index 5 writes slots 0 to 6, 8 to 19, 21 and 22, leaving 7 and 20 untouched.
                ' Several slots repeat a caption in pairs, 3 and 4, 5 and 6, 12 and 13, 16 and 18,
                ' 17 and 19, so two fields can carry the same caption.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "Bei Sensor Ausfall -> Ausgang:"
                str_sensor_parameter(2) = "Temperatur-Offset [°C]:"
                str_sensor_parameter(3) = "Proportionalbereich Xp [K]:"
                str_sensor_parameter(4) = "Proportionalbereich Xp [K]:"
                str_sensor_parameter(5) = "Nachlaufzeit Tn [min]:"
                str_sensor_parameter(6) = "Nachlaufzeit Tn [min]:"
                str_sensor_parameter(8) = "Frostschutz [°C]:"
                str_sensor_parameter(9) = "PWM Zykluszeit [min]:"
                str_sensor_parameter(10) = "Unterer Sensormessbereich [°C]:"
                str_sensor_parameter(11) = "Oberer Sensormessbereich [°C]:"
                str_sensor_parameter(12) = "Basis-Sollwert [°C]:"
                str_sensor_parameter(13) = "Basis-Sollwert [°C]:"
                str_sensor_parameter(14) = "Nachtabsenkung [K]:"
                str_sensor_parameter(15) = "Sollwertverschiebung [K]:"
                str_sensor_parameter(16) = "Obere Stellgrößenbeschränkung [%]:"
                str_sensor_parameter(17) = "Untere Stellgrößenbeschränkung [%]:"
                str_sensor_parameter(18) = "Obere Stellgrößenbeschränkung [%]:"
                str_sensor_parameter(19) = "Untere Stellgrößenbeschränkung [%]:"

                str_sensor_parameter(21) = "Untere Stellgrößenbeschränkung bei:"
                str_sensor_parameter(22) = "Komfortverlängerung [s]:"

                ' This overwrites str_text(2), which earlier in the branch held the connection
                ' message, with the short output caption; the connection message stays replaced
                ' until f_language runs again with an index other than 5.
                str_text(0) = "Heizen:"
                str_text(1) = "Kühlen:"
                str_text(2) = "Ausgang:"

            ElseIf index = 6 Then

                ' Slot 7 is written before slot 3; the order has no effect because each line
                ' writes a different slot. Slots 2, 4, 6, 8 to 10 and 14 upward keep earlier
                ' texts.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "Bei Sensor Ausfall:"
                str_sensor_parameter(5) = "Nachlaufzeit [s]:"
                str_sensor_parameter(7) = "Schalter zurücksetzen [s]:"
                str_sensor_parameter(3) = "Auswahl Datenbyte:"
                str_sensor_parameter(11) = "Unterer Schaltwert [Bit]:"
                str_sensor_parameter(12) = "Oberer Schaltwert [Bit]:"
                str_sensor_parameter(13) = "Schalten bei Licht kleiner als [lx]:"

            ElseIf index = 7 Then

                ' Index 7 writes slots 0, 1, 5 and 7 to 11; slots 7 and 8 get the same voltage
                ' captions that index 2 writes, so switching between these two indexes leaves them
                ' unchanged.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "Bei Sensor Ausfall:"
                str_sensor_parameter(5) = "Nachlaufzeit [s]:"
                str_sensor_parameter(9) = "Langer Tastendruck [s]:"
                str_sensor_parameter(10) = "Schrittweite Dimmen [%]:"
                str_sensor_parameter(11) = "Update Intervall [s]:"
                str_sensor_parameter(7) = "Untere Ausgangsspg. [V]:"
                str_sensor_parameter(8) = "Obere Ausgangsspg. [V]:"

                ' Slots 12 and 14 are added only for a T3 description; with any other description
                ' they keep earlier contents. Slot 5 is written a second time with the same text,
                ' which leaves the result unchanged.
                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then
                    str_sensor_parameter(12) = "Sollwert Licht [lx]:"
                    str_sensor_parameter(5) = "Nachlaufzeit [s]:"
                    str_sensor_parameter(14) = "Kunstlicht 100% SR-MDS/Tisch [lx]:"
                End If

            ElseIf index = 8 Then

                ' Index 8 does not write slot 0, unlike indexes 2, 5, 6 and 7, which set it to an
                ' empty string, so slot 0 keeps its previous text. Slot 15 ends with a space, so
                ' text appended directly after it stays separated.
                str_sensor_parameter(1) = "Bei Sensor Ausfall -> Ausgang:"
                str_sensor_parameter(3) = "Anzahl Lüfterstufen:"

                str_sensor_parameter(4) = "Schaltwert Stufe 1 [%]:"
                str_sensor_parameter(5) = "Schaltwert Stufe 2 [%]:"
                str_sensor_parameter(6) = "Schaltwert Stufe 3 [%]:"

                str_sensor_parameter(11) = "Stufe:"
                str_sensor_parameter(12) = "Stufe 1:"
                str_sensor_parameter(13) = "Stufe 2:"
                str_sensor_parameter(14) = "Stufe 3:"
                str_sensor_parameter(10) = "Dauer Einschaltstufe [s]:"
                str_sensor_parameter(15) = "Stufe "
            End If


            '--------------------------------------------------------------------------------------------------------------------------
            ' Spracheinstellung russisch
        ElseIf Left(System.Globalization.CultureInfo.CurrentUICulture.ToString(), 2) = "ru" Then

            '------------------------------------------------------------------------------------------------------------------
            g_Dokumentationsdatei = "\Doc\src_ado_rus.pdf"

            ' The Russian branch mirrors the German branch slot for slot, with the same T2, T3 and
            ' fallback split, the same "3.1" test and the same index handling; only the texts
            ' differ, apart from where slots 0 and 255 of the function list are set.
            str_text(2) = "Отсутствует каммуникация между PC и SRC-ADO!"

            str_text(11) = "Аналоговый выход"
            str_text(12) = "Цифровой выход"
            str_text(13) = "Охлаждение выкл."
            str_text(14) = "Охлаждение выкл."
            str_text(15) = "Не правильная версия."

            '--------------------------------------------------------------------
            'Выходные функции в виде строк, которые перенести в выпадающее меню
            str_Cmb_func_output(0) = "выход не занят"
            ' Unlike the other three languages, slots 0 and 255 are set once before the T2 and T3
            ' test instead of inside each list, so all three Russian lists share them.
            str_Cmb_func_output(255) = "выход не занят"

            ' The parentheses around the condition change nothing; it is the same comparison of
            ' characters 23 and 24 as in the other branches.
            If (Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2") Then

                str_Cmb_func_output(1) = "Датчик – температура"
                str_Cmb_func_output(2) = "Датчик - относительная влажность"
                str_Cmb_func_output(3) = "Датчик - установка задания"
                str_Cmb_func_output(4) = "Датчик - освещённость"
                str_Cmb_func_output(5) = "Датчик - индивидуальный"
                str_Cmb_func_output(20) = "Постоянная вентиляция"

                str_Cmb_func_output(60) = "Регулятор - PI обогревание"
                str_Cmb_func_output(61) = "Регулятор - PI охлаждение"
                str_Cmb_func_output(62) = "Регулятор - PI отопление/охлаждение – смена режима работы"
                str_Cmb_func_output(75) = "Регулятор - PI обогревание/охлаждение – AO1/AO2"
                str_Cmb_func_output(76) = "Регулятор - PI обогревание/охлаждение – AO3/AO4"
                str_Cmb_func_output(90) = "Регул. - PI обогревание с PWM - регулированием"
                str_Cmb_func_output(91) = "Регул. - PI охлаждение с PWM - регулированием"
                str_Cmb_func_output(92) = "Регул. - PI отопление/охлаждение с PWM регул.–смена режима работы"
                str_Cmb_func_output(105) = "Регулятор -PI обогревание / охлаждение с PWM – регул. – DO1/DO2"
                str_Cmb_func_output(106) = "Регулятор -PI обогревание / охлаждение с PWM - регул. - DO3/DO4"

                str_Cmb_func_output(110) = "1-ступеньчатая вентиляция"
                str_Cmb_func_output(111) = "2-ступеньчатая вентиляция"
                str_Cmb_func_output(112) = "3-ступеньчатая вентиляция"

                str_Cmb_func_output(150) = "Датчик - сигнальный"
                str_Cmb_func_output(151) = "Датчик - индивидуальный"

                str_Cmb_func_output(180) = "Выключатель - 1-клавиша обслуживания"
                str_Cmb_func_output(181) = "Выключатель - 2-клавиши обслуживания"
                str_Cmb_func_output(200) = "Жалюзи внутренние"
                str_Cmb_func_output(201) = "Жалюзи наружные"

            Else
                ' The Russian T3 list writes slots 1 to 5 and the rest here, relying on 0 and 255
                ' having been set before the test.
                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then
                    str_Cmb_func_output(1) = "Датчик – температура"
                    str_Cmb_func_output(2) = "Датчик - относительная влажность"
                    str_Cmb_func_output(3) = "Датчик - установка задания"
                    str_Cmb_func_output(4) = "Датчик - освещённость"
                    str_Cmb_func_output(5) = "Датчик - индивидуальный"

                    str_Cmb_func_output(30) = "Диммирование - 1 – клавиша обслуживания"
                    str_Cmb_func_output(31) = "Диммирование - 2 - клавиши обслуживания"

                    str_Cmb_func_output(60) = "Регулятор - PI обогревание"
                    str_Cmb_func_output(61) = "Регулятор - PI охлаждение"
                    str_Cmb_func_output(75) = "Регулятор - PI обогревание/охлаждение – AO1/AO2"
                    str_Cmb_func_output(76) = "Регулятор - PI обогревание/охлаждение – AO3/AO4"
                    str_Cmb_func_output(90) = "Регулятор - PI обогревание с PWM - регулированием"
                    str_Cmb_func_output(91) = "Регулятор - PI охлаждение с PWM - регулированием"
                    str_Cmb_func_output(105) = "Регулятор - PI обогревание / охлаждение с PWM – регул. – DO1/DO2"
                    str_Cmb_func_output(106) = "Регулятор - PI обогревание / охлаждение с PWM - регул. - DO3/DO4"

                    str_Cmb_func_output(150) = "Датчик - сигнальный"
                    str_Cmb_func_output(151) = "Датчик - индивидуальный"

                    str_Cmb_func_output(180) = "Выключатель - 1-клавиша обслуживания"
                    str_Cmb_func_output(181) = "Выключатель - 2-клавиши обслуживания"
                    str_Cmb_func_output(182) = "Диммирование - 1-клавиша обслуживания"
                    str_Cmb_func_output(183) = "Диммирование - 2-клавиши обслуживания"
                Else

                    str_Cmb_func_output(1) = "Датчик – температура"
                    str_Cmb_func_output(2) = "Датчик - относительная влажность"
                    str_Cmb_func_output(3) = "Датчик - установка задания"
                    str_Cmb_func_output(4) = "Датчик - освещённость"
                    str_Cmb_func_output(5) = "Датчик - индивидуальный"

                    str_Cmb_func_output(30) = "Диммирование - 1 – клавиша обслуживания"
                    str_Cmb_func_output(31) = "Диммирование - 2 - клавиши обслуживания"

                    str_Cmb_func_output(60) = "Регулятор - PI обогревание"
                    str_Cmb_func_output(61) = "Регулятор - PI охлаждение"
                    str_Cmb_func_output(75) = "Регулятор - PI обогревание/охлаждение – AO1/AO2"
                    str_Cmb_func_output(76) = "Регулятор - PI обогревание/охлаждение – AO3/AO4"

                    str_Cmb_func_output(90) = "Регулятор - PI обогревание с PWM - регулированием"
                    str_Cmb_func_output(91) = "Регулятор - PI охлаждение с PWM - регулированием"
                    str_Cmb_func_output(105) = "Регулятор - PI обогревание / охлаждение с PWM – регул. – DO1/DO2"
                    str_Cmb_func_output(106) = "Регулятор - PI обогревание / охлаждение с PWM - регул. - DO3/DO4"

                    str_Cmb_func_output(120) = "Регулятор - 2-позиционное регулирование обогревание"
                    str_Cmb_func_output(121) = "Регулятор - 2-позиционное регулирование охлаждение"
                    str_Cmb_func_output(135) = "Регулятор - 2-позиционное регул. обогревание / охлаждение - DO1/DO2"
                    str_Cmb_func_output(136) = "Регулятор - 2-позиционное регул. обогревание / охлаждение - DO3/DO4"

                    str_Cmb_func_output(150) = "Датчик - сигнальный"
                    str_Cmb_func_output(151) = "Датчик - индивидуальный"

                    str_Cmb_func_output(180) = "Выключатель - 1-клавиша обслуживания"
                    str_Cmb_func_output(181) = "Выключатель - 2-клавиши обслуживания"
                    str_Cmb_func_output(182) = "Диммирование - 1-клавиша обслуживания"
                    str_Cmb_func_output(183) = "Диммирование - 2-клавиши обслуживания"

                    str_Cmb_func_output(200) = "Жалюзи внутренние"
                    str_Cmb_func_output(201) = "Жалюзи наружные"
                End If
            End If

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            ' закладки
            str_main(0) = "Применить"
            str_main(1) = "Считать"
            str_main(2) = "Монитор"
            str_main(3) = "Закрыть"


            '-----------------------------------------------------------------------------------------------------------
            ' выбор устройства
            str_cmb_device(0) = "не выбран"
            str_cmb_device(255) = "не выбран"
            str_cmb_device(1) = "Комнатная панел управления SR04 / SR06 / SR07"
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(2) = "SR04/SR06/SR07 MS со сменой режима работы"
            End If

            str_cmb_device(30) = "Комнатная панел управления с отн. влаж. SR04rH"
            str_cmb_device(60) = "Наружный датчик температуры SR65"
            str_cmb_device(61) = "Накладной датчик температуры SR65 VFG"
            str_cmb_device(62) = "Канальный датчик температуры SR65 AKF"
            str_cmb_device(63) = "Кабельный датчик температуры SR65 TF"
            str_cmb_device(90) = "Цифровой модуль SR65 DI"
            str_cmb_device(91) = "Датчик движения PIR 360°"
            str_cmb_device(92) = "Cтул с радио-кнопкой присутствия"
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(93) = "SR65 DI смена режима работы 0 отоп. 1 охлажд."
            End If
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 19, 3) = "3.1" Then
                str_cmb_device(94) = "Считыватель карт SR-KCS"
                str_cmb_device(95) = "Считыватель карт SR-KCS для активации функции"
            End If
            str_cmb_device(120) = "Оконный / дверной контакт SRW01"
            str_cmb_device(121) = "Дверная ручка SecuSignal Закр. / Откр. - Наклонено"
            str_cmb_device(122) = "Дверная ручка SecuSignal Закр. / Откр."
            str_cmb_device(150) = "1 Клавиша"
            str_cmb_device(151) = "2 Клавиши"
            str_cmb_device(152) = "Кнопка 1"
            str_cmb_device(153) = "Кнопка 2"
            str_cmb_device(154) = "Кнопка 3"
            str_cmb_device(155) = "Кнопка 4"
            str_cmb_device(156) = "Радиовыключатель / радиотаймер"
            str_cmb_device(180) = "Универсальный датчик 1-байт данных"
            str_cmb_device(181) = "Универсальный датчик 4-байта"

            str_cmb_device(200) = "SR-MDS"
            str_cmb_device(201) = "SR65-LI"


            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Keine Änderung des Sensors möglich
            str_fo_sensor(0) = "без изменения"


            '----------------------------------
            ' --- сообщения в строке состояния
            str_state(0) = "Пожалуйста подождите – Данные будут считаны! "
            str_state(1) = "Пожалуйста подождите – Данные будут сохранены!"
            str_state(2) = "Выход уже занят!"
            str_state(3) = "Не правельная Версия программы! Используйте Версию 2"
            str_state(4) = "         SRC-ADO не подключитен !"
            str_state(5) = "Вы действительно хотите вернуться к настройкам производителя и удалить все датчики и конфигурации выходов?"
            str_state(6) = "Выберети тип устройства!"
            str_state(7) = "Нажмите на датчике  кнопку регистраци!"
            str_state(8) = "Большое значение! Пожалуйста, выберете меньшее значение для корректировки датчика температуры (Offset)!"
            str_state(9) = "Датчик ещё привязан к другому выходу!"

            ' --- Beschriftung von Monitor
            str_sensor(0) = "Канал"
            str_sensor(1) = "Выбор"
            str_sensor(2) = "Тип датчика"
            str_sensor(3) = "ID-Датчика"
            str_sensor(4) = "Байт данных 0"
            str_sensor(5) = "Байт данных 1"
            str_sensor(6) = "Байт данных 2"
            str_sensor(7) = "Байт данных 3"

            str_tooltip(0) = "Конфигурировать выход"
            str_tooltip(1) = "Регистрация датчика"
            str_tooltip(2) = "Выбрать функцию выхода"
            str_tooltip(3) = "Значение на выходе"
            str_tooltip(4) = "Выбрать тип датчика"
            str_tooltip(5) = "Привязать датчик к выходу"
            str_tooltip(6) = "Удалить датчик"
            str_tooltip(7) = "Информация о датчике"
            str_tooltip(8) = "Для считывания данных с датчика поставте галочку!"
            'Begriffserklärung hinter hintergrundbild!
            str_tooltip(9) = "Индикация последнего принятого значения"

            '-----------------------------------------------
            '---- Тексты кнопки параметров В 14 ФУНКЦИЯХ

            If index = 1 Then


            ElseIf index = 2 Then


                'Für alle Funktionen welche einen analogen Sensorwert in mit einem Byte haben

                If g_ui_output_sel = 1 Then
                    str_sensor_parameter(0) = ""
                    str_sensor_parameter(1) = "При аварии датчика:         Выход"
                    str_sensor_parameter(2) = "Обработка данных датчика:"
                    str_sensor_parameter(3) = "Выбранный байт данных:"
                    str_sensor_parameter(4) = "Корректировка температуры [°C]:"
                    str_sensor_parameter(7) = "Нижнее ограничение  [V]:"
                    str_sensor_parameter(8) = "Верхнее ограничение [V]:"
                    str_sensor_parameter(11) = "Нижняя область измерения  [°C]:"
                    str_sensor_parameter(12) = "Верхняя область измерения [°C]:"
                    str_sensor_parameter(13) = "Юстировка нижней области  [°C]:"
                    str_sensor_parameter(14) = "Юстировка верхней области [°C]:"
                Else
                    'Für alle Funktionen welche einen analogen Sensorwert in mit vier Byte haben
                    If g_ui_output_sel = 4 Then
                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "При аварии датчика:         Выход"
                        str_sensor_parameter(2) = "Обработка данных датчика:"
                        str_sensor_parameter(3) = "Выбранный байт данных:"
                        str_sensor_parameter(7) = "Нижнее ограничение  [V]:"
                        str_sensor_parameter(8) = "Верхнее ограничение [V]:"
                        str_sensor_parameter(11) = "Нижняя область измерения  [lx]:"
                        str_sensor_parameter(12) = "Верхняя область измерения [lx]:"
                        str_sensor_parameter(13) = "Юстировка нижней области  [lx]:"
                        str_sensor_parameter(14) = "Юстировка верхней области [lx]:"
                    Else
                        'bei allen anderen Funktion gilt Bit!
                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "При аварии датчика:         Выход"
                        str_sensor_parameter(2) = "Обработка данных датчика:"
                        str_sensor_parameter(3) = "Выбранный байт данных:"
                        str_sensor_parameter(4) = "Корректировка температуры [°C]:"
                        str_sensor_parameter(7) = "Нижнее ограничение  [V]:"
                        str_sensor_parameter(8) = "Верхнее ограничение [V]:"
                        str_sensor_parameter(11) = "Нижняя область измерения датчика [Bit]:"
                        str_sensor_parameter(12) = "Верхняя область измерения датчика [Bit]:"
                        str_sensor_parameter(13) = "Юстировка нижней области [Bit]:"
                        str_sensor_parameter(14) = "Юстировка верхней области [Bit]:"
                    End If
                End If

                'Für Funktion Sensor - 0x05 Individuell - als Hintergrundtexte
                str_sensor_individuell(0) = "Нижняя граница значений 1 [Bit]:"
                str_sensor_individuell(1) = "Верхняя граница значений 1 [Bit]:"
                str_sensor_individuell(2) = "Напряжение на выходе для 1 [V]:"
                str_sensor_individuell(3) = "Нижняя граница значений 2 [Bit]:"
                str_sensor_individuell(4) = "Верхняя граница значений 2 [Bit]:"
                str_sensor_individuell(5) = "Напряжение на выходе для 2 [V]:"
                str_sensor_individuell(6) = "Нижняя граница значений 3 [Bit]:"
                str_sensor_individuell(7) = "Верхняя граница значений 3 [Bit]:"
                str_sensor_individuell(8) = "Напряжение на выходе для 3 [V]:"
                str_sensor_individuell(9) = "Нижняя граница значений 4 [Bit]:"
                str_sensor_individuell(10) = "Верхняя граница значений 4 [Bit]:"
                str_sensor_individuell(11) = "Напряжение на выходе для 4 [V]:"
                str_sensor_individuell(12) = "Нижняя граница значений 5 [Bit]:"
                str_sensor_individuell(13) = "Верхняя граница значений 5 [Bit]:"
                str_sensor_individuell(14) = "Напряжение на выходе для 5 [V]:"

            ElseIf index = 3 Then
                'Texte für das Testen der digitalen Ausgänge in der Taste-Ausgang
                str_test(0) = "Задать"
                str_test(1) = "Задать"
                str_test(2) = "Задать"
                str_test(3) = "Задать"

                str_test(4) = "Вкл."
                str_test(5) = "Вкл."
                str_test(6) = "Вкл."
                str_test(7) = "Вкл."

                str_test(8) = "Выкл."
                str_test(9) = "Выкл."
                str_test(10) = "Выкл."
                str_test(11) = "Выкл."

                'Hintergrundtexte!
            ElseIf index = 4 Then

                str_info(0) = "Байт данных 0:"
                str_info(1) = "Байт данных 1:"
                str_info(2) = "Байт данных 2:"
                str_info(3) = "Байт данных 3:"
                str_info(4) = "Выход:"

            ElseIf index = 5 Then

                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "При аварии датчика:         Выход"
                str_sensor_parameter(2) = "Корректировка температуры [°C]:"
                str_sensor_parameter(3) = "Пропорциональная область Xp [K]:"
                str_sensor_parameter(4) = "Пропорциональная область Xp [K]:"
                str_sensor_parameter(5) = "Постсрок- Время цикла Tn  [мин]:"
                str_sensor_parameter(6) = "Постсрок- Время цикла Tn  [мин]:"
                str_sensor_parameter(8) = "Защита от замерзания [°C]:"
                str_sensor_parameter(9) = "Время периода для PWM [мин]:"
                str_sensor_parameter(10) = "Нижняя область [°C]:"
                str_sensor_parameter(11) = "Верхняя область [°C]:"
                str_sensor_parameter(12) = "Базовое значение [°C]:"
                str_sensor_parameter(13) = "Базовое значение [°C]:"
                str_sensor_parameter(14) = "Ночное понижение  [K]:"
                str_sensor_parameter(15) = "Обл. регул. для уст. задания [K]:"
                str_sensor_parameter(16) = "Верхнее ограничение [%]:"
                str_sensor_parameter(17) = "Нижнее ограничение [%]:"
                str_sensor_parameter(18) = "Верхнее ограничение [%]:"
                str_sensor_parameter(19) = "Нижнее ограничение [%]:"

                str_sensor_parameter(21) = "Нижнее ограничение  при:"
                str_sensor_parameter(22) = "Режим сверхурочной работы [сек]:"

                str_text(0) = "Отопление:"
                str_text(1) = "Охлаждение:"
                str_text(2) = "Выход:"

            ElseIf index = 6 Then

                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "При выходе датчика из строя:"
                str_sensor_parameter(5) = "Задержка на отключение [сек]:"
                str_sensor_parameter(7) = "Клавиша Сброс [сек]:"
                str_sensor_parameter(3) = "Выбранный байт данных:"
                str_sensor_parameter(11) = "Нижняя граница на влючение [Bit]:"
                str_sensor_parameter(12) = "Верхняя граница на влючение [Bit]:"
                str_sensor_parameter(13) = "Вкл., при свете меньше [lx]:"

            ElseIf index = 7 Then

                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "При выходе датчика из строя:"
                str_sensor_parameter(5) = "Задержка на отключение [сек]:"
                str_sensor_parameter(9) = "Длинное нажатие клавиши [сек]:"
                str_sensor_parameter(10) = "Величина шага                         [%]:"
                str_sensor_parameter(11) = "Интервал актуализации      [сек]:"
                str_sensor_parameter(7) = "Нижнее ограничение  [V]:"
                str_sensor_parameter(8) = "Верхнее ограничение [V]:"

                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then
                    str_sensor_parameter(12) = "Уставка освещенности [lx]:"
                    str_sensor_parameter(5) = "Задержка на отключение [сек]:"
                    str_sensor_parameter(14) = "Искусственный свет 100% SR-MDS/Стол [lx]:"
                End If

            ElseIf index = 8 Then


                str_sensor_parameter(1) = "При выходе датчика из строя:"
                str_sensor_parameter(3) = "Количество ступеней вентиляции2:"

                str_sensor_parameter(4) = "Значение [%] 1-ой ступени вентиляции:"
                str_sensor_parameter(5) = "Значение [%] 2-ой ступени вентиляции:"
                str_sensor_parameter(6) = "Значение [%] 3-ей ступени вентиляции:"

                str_sensor_parameter(11) = "Ступень:"
                str_sensor_parameter(12) = "Ступ. 1:"
                str_sensor_parameter(13) = "Ступ. 2:"
                str_sensor_parameter(14) = "Ступ. 3:"
                str_sensor_parameter(10) = "Продолжительность включения [s]:"
                str_sensor_parameter(15) = "Ступень "

            End If

            '----------------------------------------------------------------------------------------
        ElseIf Left(System.Globalization.CultureInfo.CurrentUICulture.ToString(), 2) = "fr" Then

            ' Every culture name starting with "fr" takes this branch and gets the fr
            ' documentation path.
            g_Dokumentationsdatei = "\Doc\src_ado_fr.pdf"

            '----------------------------------------------------------------------------------
            'Texte für die Funktion show_state
            str_text(2) = "Ne peut établir la connexion entre  le SRC-ADO et le PC!"
            str_text(11) = "Sortie analogique"
            str_text(12) = "Sortie numérique"
            str_text(13) = "Arrêt Mode froid"
            str_text(14) = "Arrêt Modes antigel / froid"
            str_text(15) = "Mauvaise version."

            '----------------------------------------------------------------------------------
            'Ausgangsfunktionen welche als String in das Drop down Menü übertragen werden
            'Compact Modul T2
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then

                ' The French lists follow the German slot layout: 20, 62, 92 and 110 to 112 only
                ' for T2, and 30, 31, 182 and 183 for T3 and the fallback.
                str_Cmb_func_output(0) = "Non utilisé"
                str_Cmb_func_output(255) = "Non utilisé"

                str_Cmb_func_output(1) = "Sonde - température"
                str_Cmb_func_output(2) = "Sonde - humidité relative"
                str_Cmb_func_output(3) = "Sonde - réglage consigne"
                str_Cmb_func_output(4) = "Sonde - luminosité"
                str_Cmb_func_output(5) = "Sonde - individuelle "
                str_Cmb_func_output(20) = "Continue - FanCoil"

                str_Cmb_func_output(60) = "Régulateur - PI chaud"
                str_Cmb_func_output(61) = "Régulateur - PI froid"
                str_Cmb_func_output(62) = "Régulateur - PI chaud/froid - ChangeOver"
                str_Cmb_func_output(75) = "Régulateur - PI chaud/froid AO1/AO2 »"
                str_Cmb_func_output(76) = "Régulateur - PI chaud/froid AO3/AO4 »"
                str_Cmb_func_output(90) = "Régulateur - PI on-off chaud avec MLI/chronoproportionnel"
                str_Cmb_func_output(91) = "Régulateur - PI on-off froid avec MLI/chronoproportionnel"
                str_Cmb_func_output(92) = "Régulateur - PI on-off chaud/froid avec MLI/chronoproportionnel - ChangeOver"
                str_Cmb_func_output(105) = "Régulateur - PI on-off chaud/froid avec MLI sur les sorties: DO1/DO2"
                str_Cmb_func_output(106) = "Régulateur - PI on-off chaud/froid avec MLI sur les sorties: DO3/DO4"

                str_Cmb_func_output(110) = "1-étage ventilateur FanCoil"
                str_Cmb_func_output(111) = "2-étage ventilateur FanCoil"
                str_Cmb_func_output(112) = "3-étage ventilateur FanCoil"

                str_Cmb_func_output(150) = "Sonde – contact sec"
                str_Cmb_func_output(151) = "Sonde - Individuelle"
                str_Cmb_func_output(180) = "Communtation – 1 bouton de commande"
                str_Cmb_func_output(181) = "Commutation – 2 boutons de commande "
                str_Cmb_func_output(200) = "Stores"
                str_Cmb_func_output(201) = "Volets"

            Else
                'Compact Modul T3
                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then

                    str_Cmb_func_output(0) = "Non utilisé"
                    str_Cmb_func_output(255) = "Non utilisé"

                    str_Cmb_func_output(1) = "Sonde - température"
                    str_Cmb_func_output(2) = "Sonde - humidité relative"
                    str_Cmb_func_output(3) = "Sonde - réglage consigne"
                    str_Cmb_func_output(4) = "Sonde - luminosité"
                    str_Cmb_func_output(5) = "Sonde - individuelle "

                    str_Cmb_func_output(30) = "Gradation – 1 bouton de commande"
                    str_Cmb_func_output(31) = "Gradation – 2 boutons de commande"

                    str_Cmb_func_output(60) = "Régulateur - PI chaud"
                    str_Cmb_func_output(61) = "Régulateur - PI froid"
                    str_Cmb_func_output(75) = "Régulateur - PI chaud/froid AO1/AO2 »"
                    str_Cmb_func_output(76) = "Régulateur - PI chaud/froid AO3/AO4 »"
                    str_Cmb_func_output(90) = "Régulateur - PI on-off chaud avec MLI/chronoproportionnel"
                    str_Cmb_func_output(91) = "Régulateur - PI on-off froid avec MLI/chronoproportionnel"
                    str_Cmb_func_output(105) = "Régulateur - PI on-off chaud/froid avec MLI sur les sorties: DO1/DO2"
                    str_Cmb_func_output(106) = "Régulateur - PI on-off chaud/froid avec MLI sur les sorties: DO3/DO4"

                    str_Cmb_func_output(150) = "Sonde – contact sec"
                    str_Cmb_func_output(151) = "Sonde - Individuelle"

                    str_Cmb_func_output(180) = "Communtation – 1 bouton de commande"
                    str_Cmb_func_output(181) = "Commutation – 2 boutons de commande "
                    str_Cmb_func_output(182) = "Gradation – 1 bouton de commande"
                    str_Cmb_func_output(183) = "Gradation – 2 boutons de commande"
                Else
                    str_Cmb_func_output(0) = "Non utilisé"
                    str_Cmb_func_output(255) = "Non utilisé"

                    str_Cmb_func_output(1) = "Sonde - température"
                    str_Cmb_func_output(2) = "Sonde - humidité relative"
                    str_Cmb_func_output(3) = "Sonde - réglage consigne"
                    str_Cmb_func_output(4) = "Sonde - luminosité"
                    str_Cmb_func_output(5) = "Sonde - individuelle "

                    str_Cmb_func_output(30) = "Gradation – 1 bouton de commande"
                    str_Cmb_func_output(31) = "Gradation – 2 boutons de commande"

                    str_Cmb_func_output(60) = "Régulateur - PI chaud"
                    str_Cmb_func_output(61) = "Régulateur - PI froid"
                    str_Cmb_func_output(75) = "Régulateur - PI chaud/froid AO1/AO2 »"
                    str_Cmb_func_output(76) = "Régulateur - PI chaud/froid AO3/AO4 »"
                    str_Cmb_func_output(90) = "Régulateur - PI on-off chaud avec MLI/chronoproportionnel"
                    str_Cmb_func_output(91) = "Régulateur - PI on-off froid avec MLI/chronoproportionnel"
                    str_Cmb_func_output(105) = "Régulateur - PI on-off chaud/froid avec MLI sur les sorties: DO1/DO2"
                    str_Cmb_func_output(106) = "Régulateur - PI on-off chaud/froid avec MLI sur les sorties: DO3/DO4"

                    str_Cmb_func_output(120) = "Régulateur - PI on-off chaud"
                    str_Cmb_func_output(121) = "Régulateur - PI on-off froid"
                    str_Cmb_func_output(135) = "Régulateur - PI on-off chaud/froid sur les sorties: DO1/DO2"
                    str_Cmb_func_output(136) = "Régulateur - PI on-off chaud/froid sur les sorties: DO3/DO4"

                    str_Cmb_func_output(150) = "Sonde – contact sec"
                    str_Cmb_func_output(151) = "Sonde - Individuelle"

                    str_Cmb_func_output(180) = "Communtation – 1 bouton de commande"
                    str_Cmb_func_output(181) = "Commutation – 2 boutons de commande "
                    str_Cmb_func_output(182) = "Gradation – 1 bouton de commande"
                    str_Cmb_func_output(183) = "Gradation – 2 boutons de commande"

                    str_Cmb_func_output(200) = "Stores"
                    str_Cmb_func_output(201) = "Volets"
                End If
            End If

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'In der Button Liste der Main Funktion!
            str_main(0) = "Appliquer"
            str_main(1) = "Lire"
            str_main(2) = "Liste sondes"
            str_main(3) = "Fermer"

            'In der Dropbox Liste für die Geräteauswahl!
            str_cmb_device(0) = "Non utilisé"
            str_cmb_device(255) = "Non utilisé"
            str_cmb_device(1) = "Sonde de température SR04 / SR06 / SR07"

            'Nur bei Compact Modul T2
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(2) = "Sonde de température SR04 / SR06 / SR07 MS ChangeOver"
            End If

            str_cmb_device(30) = " Sonde humidité/Température SR04rH"
            str_cmb_device(60) = "Sonde de température extérieure SR65"
            str_cmb_device(61) = "Sonde de température à contact SR65 VFG"
            str_cmb_device(62) = "Sonde de température de gaine SR65 AKF"
            str_cmb_device(63) = "Sonde de température à câble SR65 TF"
            str_cmb_device(90) = "Module entrée ToR SR65 DI"
            str_cmb_device(91) = "Détecteur de mouvement SR PIR 360°"
            str_cmb_device(92) = "Detecteur sans fil de chaise "

            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(93) = "SR65 DI ChangeOver 0 chaud 1 froid"
            End If

            If Mid(g_mo_FTDI.FT_EEPROM_Description, 19, 3) = "3.1" Then
                str_cmb_device(94) = "Key card SR-KCS"
                str_cmb_device(95) = "Key card SR-KCS autorisation"
            End If

            str_cmb_device(120) = "Contact de feuillure SRW01"
            str_cmb_device(121) = "SecuSignal Fermé / Ouvert - Incliné"
            str_cmb_device(122) = "SecuSignal Fermé / Ouvert"
            str_cmb_device(150) = "Bouton 1"
            str_cmb_device(151) = "Bouton 2"
            str_cmb_device(152) = "Bouton poussoir 1"
            str_cmb_device(153) = "Bouton poussoir 2"
            str_cmb_device(154) = "Bouton poussoir 3"
            str_cmb_device(155) = "Bouton poussoir 4"
            str_cmb_device(156) = "Commutateur"
            str_cmb_device(180) = "Sonde universelle 1 Octet"
            str_cmb_device(181) = "Sonde universelle 4 Octets"
            str_cmb_device(200) = "Sonde de luminosité"
            str_cmb_device(201) = "SR65-LI"


            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Keine Änderung des Sensors möglich
            str_fo_sensor(0) = "inchangé"

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Statustexte
            str_state(0) = "Patientez – Données en lecture!"
            str_state(1) = "Patientez – Données en cours de transfert!"
            str_state(2) = "Sortie utilisée!"
            str_state(3) = "Mauvaise version du logiciel! Utilisez la version 2"
            str_state(4) = "Pas de communication! Connectez le SRC-ADO!"
            str_state(5) = "Voulez-vous effacer toutes les sorties et capteurs de l’équipement?"
            str_state(6) = "Aucun type d’équipement sélectionné!"
            str_state(7) = "Appuyez sur le bouton d’apprentissage sur le capteur!"
            str_state(8) = "Plage de mesure dépassée, choisissez un offset plus petit"
            str_state(9) = "Le capteur est dédié à une autre sortie!"

            'Monitor Beschriftungen
            str_sensor(0) = "Cannal"
            str_sensor(1) = "Sélection"
            str_sensor(2) = "Type d’équipement"
            str_sensor(3) = "ID capteur"
            str_sensor(4) = "Octet 0"
            str_sensor(5) = "Octet 1"
            str_sensor(6) = "Octet 2"
            str_sensor(7) = "Octet 3"

            ' The French branch assigns tooltip slots 0 to 8 but not 9, so str_tooltip(9) keeps
            ' whatever an earlier call stored, or Nothing.
            str_tooltip(0) = "Configuration de la sortie"
            str_tooltip(1) = "Apprentissage du capteur"
            str_tooltip(2) = "Choisissez la fonction de la sortie"
            str_tooltip(3) = "Valeur de la sortie"
            str_tooltip(4) = "Choisissez le type d’équipement"
            str_tooltip(5) = "Attribue un capteur à une sortie"
            str_tooltip(6) = "Efface le capteur"
            str_tooltip(7) = "Information du capteur"
            str_tooltip(8) = "Cocher la case pour la lecture du capteur!"


            '-------------------------------------------------------------------------------------------------------------------------------------------------------
            'Texte für die Taste Parameter in 14 Funktionen
            If index = 1 Then

            ElseIf index = 2 Then
                'Für alle Funktionen welche einen analogen Sensorwert in mit einem Byte haben
                If g_ui_output_sel = 1 Then

                    ' Each French variant writes the same slots as its German counterpart: eleven
                    ' for °C and Bit, ten for lx, where slot 4 is skipped.
                    str_sensor_parameter(0) = ""
                    str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                    str_sensor_parameter(2) = "Evaluation du capteur :"
                    str_sensor_parameter(3) = "Sélection de l’octet de donnée :"
                    str_sensor_parameter(4) = "Température - Offset [°C]:"

                    str_sensor_parameter(7) = "Tension basse de sortie [V]:"
                    str_sensor_parameter(8) = "Tension haute de sortie [V]:"

                    str_sensor_parameter(11) = "Mesure basse de la plage [°C]:"
                    str_sensor_parameter(12) = "Mesure haute de la plage [°C]:"
                    str_sensor_parameter(13) = "Valeur basse de mise à l’échelle [°C]:"
                    str_sensor_parameter(14) = "Valeur haute de mise à l’échelle [°C]:"


                Else
                    'Für alle Funktionen welche einen analogen Sensorwert in mit vier Byte haben
                    If g_ui_output_sel = 4 Then

                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                        str_sensor_parameter(2) = "Evaluation du capteur:"
                        str_sensor_parameter(3) = "Sélection de l’octet de donnée :"

                        str_sensor_parameter(7) = "Tension basse de sortie [V]:"
                        str_sensor_parameter(8) = "Mesure haute de la plage [V]:"

                        str_sensor_parameter(11) = "Mesure basse de la plage [lx]:"
                        str_sensor_parameter(12) = "Mesure haute de la plage [lx]:"
                        str_sensor_parameter(13) = "Valeur basse de mise à l’échelle [lx]:"
                        str_sensor_parameter(14) = "Valeur haute de mise à l’échelle [lx]:"
                    Else

                        'bei allen anderen Funktion gilt Bit!
                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                        str_sensor_parameter(2) = " Evaluation du capteur:"
                        str_sensor_parameter(3) = "Sélection de l’octet de donnée :"
                        str_sensor_parameter(4) = "Temperature - Offset [°C]:"

                        str_sensor_parameter(7) = "Tension basse de sortie [V]:"
                        str_sensor_parameter(8) = "Mesure haute de la plage [V]:"

                        str_sensor_parameter(11) = "Mesure basse de la plage [Bit]:"
                        str_sensor_parameter(12) = "Mesure haute de la plage [Bit]:"
                        str_sensor_parameter(13) = "Valeur basse de mise à l’échelle [Bit]:"
                        str_sensor_parameter(14) = "Valeur haute de mise à l’échelle [Bit]:"
                    End If
                End If

                'Für Funktion Sensor - 0x05 Individuell - als Hintergrundtexte
                str_sensor_individuell(0) = "Valeur basse de la plage 1 [Bit]:"
                str_sensor_individuell(1) = "Valeur haute de la plage 1 [Bit]:"
                str_sensor_individuell(2) = "Tension de sortie 1 [V]:"

                str_sensor_individuell(3) = "Valeur basse de la plage 2 [Bit]:"
                str_sensor_individuell(4) = "Valeur haute de la plage 2 [Bit]:"
                str_sensor_individuell(5) = "Tension de sortie 2 [V]:"

                str_sensor_individuell(6) = "Valeur basse de la plage 3 [Bit]:"
                str_sensor_individuell(7) = "Valeur haute de la plage 3 [Bit]:"
                str_sensor_individuell(8) = "Tension de sortie 3 [V]:"

                str_sensor_individuell(9) = "Valeur basse de la plage 4 [Bit]:"
                str_sensor_individuell(10) = "Valeur haute de la plage 4 [Bit]:"
                str_sensor_individuell(11) = "Tension de sortie 4 [V]:"

                str_sensor_individuell(12) = "Valeur basse de la plage 5 [Bit]:"
                str_sensor_individuell(13) = "Valeur haute de la plage 5 [Bit]:"
                str_sensor_individuell(14) = "Tension de sortie 5 [V]:"

            ElseIf index = 3 Then
                'Texte für das Testen der digitalen Ausgänge in der Taste-Ausgang
                str_test(0) = "Régler"
                str_test(1) = "Régler"
                str_test(2) = "Régler"
                str_test(3) = "Régler"
                str_test(4) = "Marche"
                str_test(5) = "Marche"
                str_test(6) = "Marche"
                str_test(7) = "Marche"
                str_test(8) = "Arrêt"
                str_test(9) = "Arrêt"
                str_test(10) = "Arrêt"
                str_test(11) = "Arrêt"

                'Hintergrundtexte!
            ElseIf index = 4 Then

                str_info(0) = "Octet 0:"
                str_info(1) = "Octet 1:"
                str_info(2) = "Octet 2:"
                str_info(3) = "Octet 3:"
                str_info(4) = "Sortie:"

            ElseIf index = 5 Then

                ' French index 5 writes the same slots 0 to 6, 8 to 19, 21 and 22, and replaces
                ' str_text(2) with the output caption as the other languages do.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                str_sensor_parameter(2) = "Température-Offset [°C]:"
                str_sensor_parameter(3) = "Bande propotionelle Xp [K]:"
                str_sensor_parameter(4) = "Bande propotionelle Xp [K]:"
                str_sensor_parameter(5) = "Temps de marche à vide Tn [min]:"
                str_sensor_parameter(6) = "Temps d’action de l’intégrale Tn [min]:"
                str_sensor_parameter(8) = "Anti-gel [°C]:"
                str_sensor_parameter(9) = "Durée de la période [min]:"
                str_sensor_parameter(10) = "Plage basse de mesure du capteur [°C]:"
                str_sensor_parameter(11) = "Plage haute de mesure du capteur [°C]:"
                str_sensor_parameter(12) = "Consigne de base [°C]:"
                str_sensor_parameter(13) = "Consigne de base[°C]:"
                str_sensor_parameter(14) = "Abaissement [°C]:"
                str_sensor_parameter(15) = "Ajustment de la consigne [°C]:"
                str_sensor_parameter(16) = "Limite haute de la variable de contrôle [%]:"
                str_sensor_parameter(17) = "Limite basse de la variable de contrôle [%]:"
                str_sensor_parameter(18) = "Limite haute de la variable de contrôle [%]:"
                str_sensor_parameter(19) = "Limite basse de la variable de contrôle [%]:"

                str_sensor_parameter(21) = "Limite basse de la variable de contrôle à :"
                str_sensor_parameter(22) = "Temps d’action de l’intégrale en mode confort [s]:"

                str_text(0) = "Chaud :"
                str_text(1) = "Froid :"
                str_text(2) = "Sortie :"

            ElseIf index = 6 Then

                ' The French index 6 block writes slots 0, 1, 3, 5, 7, 11, 12 and 13, as the other
                ' languages do.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                str_sensor_parameter(5) = "Temps d’action de l’intégrale [s]:"
                str_sensor_parameter(7) = "Bouton reset [s]:"
                str_sensor_parameter(3) = "Sélection de l’octet de donnée:"
                str_sensor_parameter(11) = "Valeur basse de commutation [Bit]:"
                str_sensor_parameter(12) = "Valeur haute de commutation [Bit]:"
                str_sensor_parameter(13) = "Commuter si la luminosité est inférieure à [lx]:"

            ElseIf index = 7 Then

                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                str_sensor_parameter(5) = "Temps d’action [s]:"
                str_sensor_parameter(9) = "Appui prolongé sur le bouton [s]:"
                str_sensor_parameter(10) = "Pas de la gradation [%]:"
                str_sensor_parameter(11) = "Interval de rafraichissement [s]:"
                str_sensor_parameter(7) = "Tension basse de sortie [V]:"
                str_sensor_parameter(8) = "Tension haute de sortie [V]:"

                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then
                    str_sensor_parameter(12) = "Consigne de lumière [lx]:"
                    str_sensor_parameter(5) = "Temps d’action [s]:"
                    str_sensor_parameter(14) = "Lumière 100% SR-MDS/table [lx]:"
                End If

            ElseIf index = 8 Then

                str_sensor_parameter(1) = "Sur défaut sonde: sortie"
                str_sensor_parameter(3) = "Nombre étage ventilateur:"

                str_sensor_parameter(4) = "Valeur étage 1 [%]:"
                str_sensor_parameter(5) = "Valeur étage 2 [%]:"
                str_sensor_parameter(6) = "Valeur étage 3 [%]:"

                str_sensor_parameter(11) = "Étage:"
                str_sensor_parameter(12) = "Étage 1:"
                str_sensor_parameter(13) = "Étage 2:"
                str_sensor_parameter(14) = "Étage 3:"
                str_sensor_parameter(10) = "Facteur de marche [s]:"
                str_sensor_parameter(15) = "Étage "
            End If

        Else    ' andere Länder als DE, RU, FR
            'ENGLISCH
            g_Dokumentationsdatei = "\Doc\src_ado_eng.pdf"
            '----------------------------------------------------------------------------------
            'Texte für die Funktion show_state
            str_text(2) = "Could not built up a connection between SRC-ADO and PC!"

            ' This branch handles every culture whose first two letters are not de, ru or fr, for
            ' example en, es or it, and the empty invariant name.
            str_text(11) = "Analog output"
            str_text(12) = "Digital output"
            str_text(13) = "Cooling off"
            str_text(14) = "Frost mode / Cooling off"
            str_text(15) = "Wrong version."
            '---------------------------------------------------------------------------------------------------------------------
            'Drop down Listen
            'Ausgangsfunktionen welche als String in das Drop down Menü übertragen werden
            'Compact Modul T2
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then

                ' Unlike the German, Russian and French T2 lists, the English T2 list also fills
                ' slot 182, so with a T2 description only an English call writes that dimming
                ' entry.
                str_Cmb_func_output(0) = "unused"
                str_Cmb_func_output(255) = "unused"

                ' Slots 1 to 5 hold the single-value sensor functions in every English list, under
                ' the same numbers used in the other languages.
                str_Cmb_func_output(1) = "Sensor - temperature"
                str_Cmb_func_output(2) = "Sensor - relative humidity"
                str_Cmb_func_output(3) = "Sensor - set point"
                str_Cmb_func_output(4) = "Sensor - brightness"
                str_Cmb_func_output(5) = "Sensor - individual"
                str_Cmb_func_output(20) = "Constant - FanCoil"

                str_Cmb_func_output(60) = "Controller - PI heating"
                str_Cmb_func_output(61) = "Controller - PI cooling"
                str_Cmb_func_output(62) = "Controller - PI heating/cooling - ChangeOver"
                str_Cmb_func_output(75) = "Controller - PI heating/cooling - AO1/AO2"
                str_Cmb_func_output(76) = "Controller - PI heating/cooling - AO3/AO4"
                str_Cmb_func_output(90) = "Controller - PI heating with PWM-behaviour"
                str_Cmb_func_output(91) = "Controller - PI cooling with PWM-behaviour"
                str_Cmb_func_output(92) = "Controller - PI heating/cooling with PWM-behaviour ChangeOver"
                str_Cmb_func_output(105) = "Controller - PI heating/cooling with PWM-behaviour - DO1/DO2"
                str_Cmb_func_output(106) = "Controller - PI heating/cooling with PWM-behaviour - DO3/DO4"

                str_Cmb_func_output(110) = "1-stage FanCoil"
                str_Cmb_func_output(111) = "2-stage FanCoil"
                str_Cmb_func_output(112) = "3-stage FanCoil"

                str_Cmb_func_output(150) = "Sensor - pilot contact"
                str_Cmb_func_output(151) = "Sensor - individual"
                str_Cmb_func_output(180) = "Switch - 1-button operation"
                str_Cmb_func_output(181) = "Switch - 2-button operation"
                str_Cmb_func_output(182) = "Dim - 1-button operation"
                str_Cmb_func_output(200) = "Blind"
                str_Cmb_func_output(201) = "Shutter"

            Else
                'Compact Modul T3
                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then

                    str_Cmb_func_output(0) = "unused"
                    str_Cmb_func_output(255) = "unused"

                    str_Cmb_func_output(1) = "Sensor - temperature"
                    str_Cmb_func_output(2) = "Sensor - relative humidity"
                    str_Cmb_func_output(3) = "Sensor - set point"
                    str_Cmb_func_output(4) = "Sensor - brightness"
                    str_Cmb_func_output(5) = "Sensor - individual"

                    str_Cmb_func_output(30) = "Dim - 1-button operation"
                    str_Cmb_func_output(31) = "Dim - 2-button operation"

                    str_Cmb_func_output(60) = "Controller - PI heating"
                    str_Cmb_func_output(61) = "Controller - PI cooling"
                    str_Cmb_func_output(75) = "Controller - PI heating/cooling - AO1/AO2"
                    str_Cmb_func_output(76) = "Controller - PI heating/cooling - AO3/AO4"
                    str_Cmb_func_output(90) = "Controller - PI heating with PWM-behaviour"
                    str_Cmb_func_output(91) = "Controller - PI cooling with PWM-behaviour"
                    str_Cmb_func_output(105) = "Controller - PI heating/cooling with PWM-behaviour - DO1/DO2"
                    str_Cmb_func_output(106) = "Controller - PI heating/cooling with PWM-behaviour - DO3/DO4"

                    str_Cmb_func_output(150) = "Sensor - pilot contact"
                    str_Cmb_func_output(151) = "Sensor - individual"

                    str_Cmb_func_output(180) = "Switch - 1-button operation"
                    str_Cmb_func_output(181) = "Switch - 2-button operation"
                    str_Cmb_func_output(182) = "Dim - 1-button operation"
                    str_Cmb_func_output(183) = "Dim - 2-button operation"
                Else
                    ' The English fallback list matches the German fallback list slot for slot.
                    str_Cmb_func_output(0) = "unused"
                    str_Cmb_func_output(255) = "unused"

                    str_Cmb_func_output(1) = "Sensor - temperature"
                    str_Cmb_func_output(2) = "Sensor - relative humidity"
                    str_Cmb_func_output(3) = "Sensor - set point"
                    str_Cmb_func_output(4) = "Sensor - brightness"
                    str_Cmb_func_output(5) = "Sensor - individual"

                    str_Cmb_func_output(30) = "Dim - 1-button operation"
                    str_Cmb_func_output(31) = "Dim - 2-button operation"

                    str_Cmb_func_output(60) = "Controller - PI heating"
                    str_Cmb_func_output(61) = "Controller - PI cooling"
                    str_Cmb_func_output(75) = "Controller - PI heating/cooling - AO1/AO2"
                    str_Cmb_func_output(76) = "Controller - PI heating/cooling - AO3/AO4"

                    str_Cmb_func_output(90) = "Controller - PI heating with PWM-behaviour"
                    str_Cmb_func_output(91) = "Controller - PI cooling with PWM-behaviour"
                    str_Cmb_func_output(105) = "Controller - PI heating/cooling with PWM-behaviour - DO1/DO2"
                    str_Cmb_func_output(106) = "Controller - PI heating/cooling with PWM-behaviour - DO3/DO4"

                    str_Cmb_func_output(120) = "Controller - 2-point heating"
                    str_Cmb_func_output(121) = "Controller - 2-point cooling"
                    str_Cmb_func_output(135) = "Controller - 2-point heating/cooling - DO1/DO2"
                    str_Cmb_func_output(136) = "Controller - 2-point heating/cooling - DO3/DO4"

                    str_Cmb_func_output(150) = "Sensor - pilot contact"
                    str_Cmb_func_output(151) = "Sensor - individual"

                    str_Cmb_func_output(180) = "Switch - 1-button operation"
                    str_Cmb_func_output(181) = "Switch - 2-button operation"
                    str_Cmb_func_output(182) = "Dim - 1-button operation"
                    str_Cmb_func_output(183) = "Dim - 2-button operation"

                    str_Cmb_func_output(200) = "Blind"
                    str_Cmb_func_output(201) = "Shutter"
                End If
            End If

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'In der Button Liste der Main Funktion!
            str_main(0) = "Apply"
            str_main(1) = "Read out"
            str_main(2) = "Monitor"
            str_main(3) = "End"

            'In der Dropbox Liste für die Geräteauswahl!
            str_cmb_device(0) = "unused"
            str_cmb_device(255) = "unused"
            str_cmb_device(1) = "Room operating panel SR04 / SR06 / SR07"

            'Nur bei Compact Modul T2
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(2) = "Room operating panel SR04 / SR06 / SR07 MS ChangeOver"
            End If

            str_cmb_device(30) = "Room operating panel incl. realtive humidity SR04rH"
            str_cmb_device(60) = "Outdoor temperature sensor SR65"
            str_cmb_device(61) = "Contact temperature sensor SR65 VFG"
            str_cmb_device(62) = "Duct temperature sensor SR65 AKF"
            str_cmb_device(63) = "Cable temeprature sensor SR65 TF"
            str_cmb_device(90) = "Digital module SR65 DI"
            str_cmb_device(91) = "Motion sensor SR PIR 360°"
            str_cmb_device(92) = "Wireless chair"

            If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T2" Then
                str_cmb_device(93) = "SR65 DI ChangeOver 0 Heat 1 Cool"
            End If

            If Mid(g_mo_FTDI.FT_EEPROM_Description, 19, 3) = "3.1" Then
                str_cmb_device(94) = "Key card SR-KCS"
                str_cmb_device(95) = "Key card SR-KCS enable"
            End If

            str_cmb_device(120) = "Window/door contact SRW01"
            str_cmb_device(121) = "SecuSignal Closed / Opened - Tilted"
            str_cmb_device(122) = "SecuSignal Closed / Opened"
            str_cmb_device(150) = "Rocker 1"
            str_cmb_device(151) = "Rocker 2"
            str_cmb_device(152) = "Button 1"
            str_cmb_device(153) = "Button 2"
            str_cmb_device(154) = "Button 3"
            str_cmb_device(155) = "Button 4"
            str_cmb_device(156) = "Rocker / radio timer"
            str_cmb_device(180) = "Universal 1-Byte-Sensor"
            str_cmb_device(181) = "Universal 4-Byte-Sensor"
            str_cmb_device(200) = "SR-MDS"
            str_cmb_device(201) = "SR65-LI"

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Keine Änderung des Sensors möglich
            str_fo_sensor(0) = "unchanged"

            '-------------------------------------------------------------------------------------------------------------------------------------------------------------------
            'Statustexte
            str_state(0) = "Please wait - Data are read out!"
            str_state(1) = "Please wait - Data are transfered!"
            str_state(2) = "Output used!"
            str_state(3) = "Wrong Software Version! Please use Version 2"
            str_state(4) = "No communication! Please connect SRC-ADO!"
            str_state(5) = "Do you want to clear all outputs and all sensors in the device?"
            str_state(6) = "No device type selected!"
            str_state(7) = "Please press learn button on the sensor!"
            str_state(8) = "Measuring range exceeded, please select a smaller offset"
            str_state(9) = "Sensor is allocated to an other output!"

            'Monitor Beschriftungen
            str_sensor(0) = "Channel"
            str_sensor(1) = "Selection"
            str_sensor(2) = "Device type"
            str_sensor(3) = "Sensor-ID"
            str_sensor(4) = "Data Byte 0"
            str_sensor(5) = "Data Byte 1"
            str_sensor(6) = "Data Byte 2"
            str_sensor(7) = "Data Byte 3"

            ' Like the French branch, the English one assigns tooltip slots 0 to 8 only; slot 9 is
            ' left as it was.
            str_tooltip(0) = "Output configured"
            str_tooltip(1) = "Teach-in of sensor"
            str_tooltip(2) = "Select output function"
            str_tooltip(3) = "Output value"
            str_tooltip(4) = "Select device type"
            str_tooltip(5) = "Allocate sensor to output"
            str_tooltip(6) = "Clear sensor"
            str_tooltip(7) = "Sensor information"
            str_tooltip(8) = "Activate tick for readout of the sensor!"


            '-------------------------------------------------------------------------------------------------------------------------------------------------------
            'Texte für die Taste Parameter in 14 Funktionen
            If index = 1 Then

            ElseIf index = 2 Then

                'Für alle Funktionen welche einen analogen Sensorwert in mit einem Byte haben
                If g_ui_output_sel = 1 Then

                    ' g_ui_output_sel is read only at the moment of the call, so changing it
                    ' afterwards does not update captions already written until f_language runs
                    ' again with index 2.
                    str_sensor_parameter(0) = ""
                    str_sensor_parameter(1) = "With sensor failure: Output"
                    str_sensor_parameter(2) = "Sensor evaluation:"
                    str_sensor_parameter(3) = "Selection of data byte:"
                    str_sensor_parameter(4) = "Temperature - Offset [°C]:"

                    str_sensor_parameter(7) = "Min output voltage [V]:"
                    str_sensor_parameter(8) = "Max output voltage [V]:"

                    str_sensor_parameter(11) = "Min measuring limit [°C]:"
                    str_sensor_parameter(12) = "Max measuring limit [°C]:"
                    str_sensor_parameter(13) = "Min scalling [°C]:"
                    str_sensor_parameter(14) = "Max scalling [°C]:"

                Else
                    'Für alle Funktionen welche einen analogen Sensorwert in mit vier Byte haben
                    If g_ui_output_sel = 4 Then

                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "With sensor failure: Output"
                        str_sensor_parameter(2) = "Sensor evaluation:"
                        str_sensor_parameter(3) = "Selection of data byte:"

                        str_sensor_parameter(7) = "Min output voltage [V]:"
                        str_sensor_parameter(8) = "Max output voltage [V]:"

                        str_sensor_parameter(11) = "Min measuring limit [lx]:"
                        str_sensor_parameter(12) = "Max measuring limit [lx]:"
                        str_sensor_parameter(13) = "Min scalling [lx]:"
                        str_sensor_parameter(14) = "Max scalling [lx]:"
                    Else


                        'bei allen anderen Funktion gilt Bit!
                        str_sensor_parameter(0) = ""
                        str_sensor_parameter(1) = "With sensor failure: Output"
                        str_sensor_parameter(2) = "Sensor evaluation:"
                        str_sensor_parameter(3) = "Selection data byte:"
                        str_sensor_parameter(4) = "Temperature - Offset [°C]:"

                        str_sensor_parameter(7) = "Min output voltage [V]:"
                        str_sensor_parameter(8) = "Max output voltage [V]:"

                        str_sensor_parameter(11) = "Min measuring limit [Bit]:"
                        str_sensor_parameter(12) = "Max measuring limit [Bit]:"
                        str_sensor_parameter(13) = "Min scalling [Bit]:"
                        str_sensor_parameter(14) = "Max scalling [Bit]:"
                    End If
                End If

                'Für Funktion Sensor - 0x05 Individuell - als Hintergrundtexte
                str_sensor_individuell(0) = "Min value limit 1 [Bit]:"
                str_sensor_individuell(1) = "Max value limit 1 [Bit]:"
                str_sensor_individuell(2) = "Output voltage 1 [V]:"

                str_sensor_individuell(3) = "Min value limit 2 [Bit]:"
                str_sensor_individuell(4) = "Max value limit 2 [Bit]:"
                str_sensor_individuell(5) = "Output voltage 2 [V]:"

                str_sensor_individuell(6) = "Min value limit 3 [Bit]:"
                str_sensor_individuell(7) = "Max vlaue limit 3 [Bit]:"
                str_sensor_individuell(8) = "Output voltage 3 [V]:"

                str_sensor_individuell(9) = "Min value limit 4 [Bit]:"
                str_sensor_individuell(10) = "Max value limit 4 [Bit]:"
                str_sensor_individuell(11) = "Output voltage 4 [V]:"

                str_sensor_individuell(12) = "Min value limit 5 [Bit]:"
                str_sensor_individuell(13) = "Max value limit 5 [Bit]:"
                str_sensor_individuell(14) = "Output voltage 5 [V]:"

            ElseIf index = 3 Then
                'Texte für das Testen der digitalen Ausgänge in der Taste-Ausgang
                str_test(0) = "Set"
                str_test(1) = "Set"
                str_test(2) = "Set"
                str_test(3) = "Set"

                str_test(4) = "ON"
                str_test(5) = "ON"
                str_test(6) = "ON"
                str_test(7) = "ON"

                str_test(8) = "OFF"
                str_test(9) = "OFF"
                str_test(10) = "OFF"
                str_test(11) = "OFF"

                'Hintergrundtexte!
            ElseIf index = 4 Then

                str_info(0) = "Data Byte 0:"
                str_info(1) = "Data Byte 1:"
                str_info(2) = "Data Byte 2:"
                str_info(3) = "Data Byte 3:"
                str_info(4) = "Output:"

            ElseIf index = 5 Then

                ' After an English call with index 5, str_text holds captions in 0 to 2, the fixed
                ' output names in 3 to 10 and the status phrases in 11 to 15.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "With temperature failure -> output:"
                str_sensor_parameter(2) = "Temperature-Offset [°C]:"
                str_sensor_parameter(3) = "Propotional band Xp [K]:"
                str_sensor_parameter(4) = "Propotional band Xp [K]:"
                str_sensor_parameter(5) = "Running time Tn [min]:"
                str_sensor_parameter(6) = "Running time Tn [min]:"
                str_sensor_parameter(8) = "Anti-freeze [°C]:"
                str_sensor_parameter(9) = "Period time [min]:"
                str_sensor_parameter(10) = "Min sensor measuring limit [°C]:"
                str_sensor_parameter(11) = "Max sensor measuring limit [°C]:"
                str_sensor_parameter(12) = "Basic set point [°C]:"
                str_sensor_parameter(13) = "Basic set point[°C]:"
                str_sensor_parameter(14) = "Nighttime reduction [°C]:"
                str_sensor_parameter(15) = "Set point adjustment [°C]:"
                str_sensor_parameter(16) = "Max control variable limit [%]:"
                str_sensor_parameter(17) = "Min control variable limit [%]:"
                str_sensor_parameter(18) = "Max control variable limit [%]:"
                str_sensor_parameter(19) = "Min control variable limit [%]:"

                str_sensor_parameter(21) = "Min control variable limit at:"
                str_sensor_parameter(22) = "Running time comfort [s]:"

                str_text(0) = "Heat:"
                str_text(1) = "Cool:"
                str_text(2) = "Output:"

            ElseIf index = 6 Then

                ' Slots 11 and 12 here are the two switching thresholds in [Bit], the same slot
                ' numbers index 2 uses for its measuring limits, so the most recent call decides
                ' which caption they hold.
                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "With sensor failure:"
                str_sensor_parameter(5) = "Running time [s]:"
                str_sensor_parameter(7) = "Rocker reset [s]:"
                str_sensor_parameter(3) = "Data byte selection:"
                str_sensor_parameter(11) = "Turn-on value [Bit]:"
                str_sensor_parameter(12) = "Turn-off value [Bit]:"
                str_sensor_parameter(13) = "Operate if light falls below [lx]:"

            ElseIf index = 7 Then

                str_sensor_parameter(0) = ""
                str_sensor_parameter(1) = "With sensor failure:"
                str_sensor_parameter(5) = "Running time [s]:"
                str_sensor_parameter(9) = "Long button operation [s]:"
                str_sensor_parameter(10) = "Dimming step size [%]:"
                str_sensor_parameter(11) = "Update interval [s]:"
                str_sensor_parameter(7) = "Min output voltage [V]:"
                str_sensor_parameter(8) = "Max output voltage [V]:"

                ' For T3 only, slot 5 is written a second time with the same text and slots 12 and
                ' 14 gain light captions; with other descriptions 12 and 14 keep older texts.
                If Mid(g_mo_FTDI.FT_EEPROM_Description, 23, 2) = "T3" Then
                    str_sensor_parameter(12) = "Ligth set point [lx]:"
                    str_sensor_parameter(5) = "Running time [s]:"
                    str_sensor_parameter(14) = "Ligth 100% SR-MDS/table [lx]:"

                End If

            ElseIf index = 8 Then

                ' Index 8 in English also skips slot 0; slot 15 again ends with a space after the
                ' word.
                str_sensor_parameter(1) = "With sensor failure:"
                str_sensor_parameter(3) = "Number of fan stages:"

                str_sensor_parameter(4) = "Value stage 1 [%]:"
                str_sensor_parameter(5) = "Value stage 2 [%]:"
                str_sensor_parameter(6) = "Value stage 3 [%]:"

                str_sensor_parameter(11) = "Stage:"
                str_sensor_parameter(12) = "Stage 1:"
                str_sensor_parameter(13) = "Stage 2:"
                str_sensor_parameter(14) = "Stage 3:"
                str_sensor_parameter(15) = "Stage "
                ' Slot 10 is written after slot 15 here, the reverse of the German order; since
                ' each line writes a distinct slot, the order does not change the result.
                str_sensor_parameter(10) = "Max. stage turn on time [s]:"

            End If
        End If

    End Function

End Module
