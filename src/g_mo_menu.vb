Module g_mo_menu

    Private str_path As String

    'SAVE ALL PARAMETERS-------------------------------------------------------------------------------
    Public Function save_parameter() As Integer
        On Error GoTo save_error

        Dim mySaveFileDialog As New SaveFileDialog
        Dim i, j As Integer
        Dim sw As System.IO.StreamWriter
        Dim str As String

        mySaveFileDialog.Filter = "Paramter (*.ado)|*.ado"
        mySaveFileDialog.AddExtension = True

        If mySaveFileDialog.ShowDialog = DialogResult.OK Then
            str_path = mySaveFileDialog.FileName
            sw = New System.IO.StreamWriter(str_path)

            'Write Date and Time
            sw.WriteLine(Now)
            sw.WriteLine(FT_Serial_Number)
            sw.WriteLine(FT_EEPROM_Description)
            sw.WriteLine()

            For i = 0 To 7
                str = ""
                For j = 0 To 50
                    str = str & ui_func_output(i, j).ToString & ";"
                Next
                sw.WriteLine(str)
            Next

            'Sensoren
            For i = 0 To 14
                ' The sensor ID comes first on each line, ahead of its 51 function values.
                str = ui_sensor_ID(i) & ";"
                For j = 0 To 50
                    str = str & ui_func_sensor(i, j).ToString & ";"
                Next
                sw.WriteLine(str)
            Next

            sw.Close()

        End If
        Exit Function

        ' A file that cannot be written is reported, not passed over.
save_error:
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Function

    'OPEN---------------------------------------------------------------------------------------
    Public Function open_parameter() As Integer
        On Error GoTo open_error

        Dim lesen As New OpenFileDialog
        Dim i, j As Integer
        Dim str As String
        Dim string_array() As String
        Dim sr As System.IO.StreamReader

        lesen.Filter = "Paramter (*.ado)|*.ado"
        lesen.AddExtension = True

        If lesen.ShowDialog = DialogResult.OK Then
            str_path = lesen.FileName
            sr = New System.IO.StreamReader(str_path)

            ' The timestamp and serial number lines are skipped, so the header written by
            ' save_parameter must keep this line order.
            sr.ReadLine()
            sr.ReadLine()
            ' The third line holds the device description written at save time; its characters 19
            ' to 21 are read as the file version, as fo_main reads the hardware version, so
            ' "... HV3.1 T2" gives 3.1.
            str = sr.ReadLine()

            'Überprüfen ob File-Version OK --------------------------------------------------
            If 3.0 <= Val(Mid(str, 19, 3)) Then

                ' Skips the blank line that separates the header from the output rows.
                sr.ReadLine()
                ' Nur Analogoutput übernehmen
                For i = 0 To 7
                    string_array = Split(sr.ReadLine, ";")

                    ' Each saved line ends with ';', so Split leaves an empty last element that
                    ' must not reach CInt.
                    For j = 0 To UBound(string_array) - 1
                        ui_func_output(i, j) = CInt(string_array(j))
                    Next
                    ' Auch Combobox beschreiben
                    Cmb_func_output(i).Text = str_Cmb_func_output(ui_func_output(i, 0))
                Next


                For i = 0 To 14
                    string_array = Split(sr.ReadLine, ";")
                    ui_sensor_ID(i) = string_array(0)
                    ' Element 0 is the sensor ID, so element j fills function column j - 1.
                    For j = 1 To UBound(string_array) - 1
                        ui_func_sensor(i, j - 1) = CInt(string_array(j))
                    Next
                Next

                sr.Close()

            Else
                sr.Close()
                MsgBox(str_text(15), MsgBoxStyle.Information)

            End If


        End If
        Exit Function

        ' A value that cannot be read ends the loading and is reported.
open_error:
        If Not sr Is Nothing Then sr.Close()
        MsgBox(Err.Description, MsgBoxStyle.Critical)
    End Function


End Module
