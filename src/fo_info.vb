''' <summary>
''' Shows live details in one of two layouts picked by g_ui_state_info at load: 0 gives one value
''' row for output g_ui_output_index, and 1 gives four byte rows plus failure status for sensor
''' g_ui_sensor_sel. Load builds the label rows in code inside GroupBox1 and starts Timer1, whose
''' ticks refresh them from the shared g_ui_ arrays. FormClosing stops the timers and removes the
''' same rows. In layout 0 the form also turns on fo_main.Timer2, which closing turns off again. The
''' reset button sends a command string through fo_main's USB send routine.
''' </summary>
Public Class fo_info

    ''' <summary>
    ''' Parallel label arrays of five slots, of which only 0 to 3 are filled: lb_databyte holds the
    ''' value boxes, and lb_databyte_str holds the caption beside each.
    ''' </summary>
    Friend lb_databyte(4), lb_databyte_str(4) As Label

    Private Sub fo_info_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        fo_main.Timer2.Enabled = False
        GroupBox1.Controls.Remove(Me.lb_databyte(0))
        GroupBox1.Controls.Remove(Me.lb_databyte_str(0))
        ' Rows 1 to 3 exist only in layout 1, so removal repeats the test Load used.
        If (g_ui_state_info = 1) Then
            For n = 1 To 3
                GroupBox1.Controls.Remove(Me.lb_databyte(n))
                GroupBox1.Controls.Remove(Me.lb_databyte_str(n))
            Next
        End If
    End Sub

    Private Sub fo_info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If (g_ui_state_info = 0) Then
            Call f_language(4)
            lb_databyte(0) = New Label
            lb_databyte(0).Name = 0
            lb_databyte(0).Location = New System.Drawing.Point(120, 22)
            lb_databyte(0).Size = New System.Drawing.Size(30, 17)
            lb_databyte(0).BorderStyle = BorderStyle.Fixed3D
            lb_databyte(0).BackColor = System.Drawing.Color.White
            lb_databyte(0).RightToLeft = System.Windows.Forms.RightToLeft.Yes
            GroupBox1.Controls.Add(Me.lb_databyte(0))
            lb_databyte_str(0) = New Label
            lb_databyte_str(0).Name = 0
            lb_databyte_str(0).Location = New System.Drawing.Point(15, 22)
            lb_databyte_str(0).Size = New System.Drawing.Size(100, 20)
            lb_databyte_str(0).Text = str_info(4)
            GroupBox1.Controls.Add(Me.lb_databyte_str(0))

            GroupBox2.Visible = False
            ' Indices 0 to 3 use the str_text(11) caption numbered from 1, and higher ones use
            ' str_text(12) renumbered from 1, so index 5 gives a title ending in 2.
            If (4 > g_ui_output_index) Then
                Me.Text = str_text(11) & " " & (g_ui_output_index + 1).ToString
            Else
                Me.Text = str_text(12) & " " & (g_ui_output_index + 1 - 4).ToString
            End If
            fo_main.Timer2.Enabled = True
        Else
            If (g_ui_state_info = 1) Then
                Call f_language(4)
                lbl_unit.Visible = False
                For n = 0 To 3
                    lb_databyte(n) = New Label
                    lb_databyte(n).Name = n
                    ' Rows are 30 pixels apart, so n = 0 to 3 puts them at y = 22, 52, 82 and 112.
                    lb_databyte(n).Location = New System.Drawing.Point(120, 22 + n * 30)
                    lb_databyte(n).Size = New System.Drawing.Size(30, 17)
                    lb_databyte(n).BorderStyle = BorderStyle.Fixed3D
                    lb_databyte(n).BackColor = System.Drawing.Color.White
                    lb_databyte(n).RightToLeft = System.Windows.Forms.RightToLeft.Yes
                    GroupBox1.Controls.Add(Me.lb_databyte(n))
                    lb_databyte_str(n) = New Label
                    lb_databyte_str(n).Name = n
                    lb_databyte_str(n).Location = New System.Drawing.Point(15, 22 + n * 30)
                    lb_databyte_str(n).Size = New System.Drawing.Size(100, 20)
                    lb_databyte_str(n).Text = str_info(n)
                    GroupBox1.Controls.Add(Me.lb_databyte_str(n))
                Next
                GroupBox2.Visible = True
            End If
        End If

        ' Runs in either layout; if g_ui_state_info is neither 0 nor 1, no rows are built and the
        ' ticks change nothing.
        Timer1.Enabled = True

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If (g_ui_state_info = 0) Then
            If (4 > g_ui_output_index) Then
                ' Outputs 0 to 3 are scaled from 0–255 to 0–10 with one decimal, so 128 shows 5.0
                ' and 255 shows 10.0, with the unit label shown; other outputs show the raw
                ' number.
                lb_databyte(0).Text = Math.Round((g_ui_output_value(g_ui_output_index) / 25.5), 1)
                lbl_unit.Visible = True
            Else
                lb_databyte(0).Text = g_ui_output_value(g_ui_output_index)
                lbl_unit.Visible = False
            End If
        Else
            If (g_ui_state_info = 1) Then
                ' Called on every tick for the selected sensor before its four g_ui_Data_sensor
                ' bytes are copied to the rows.
                f_read_sensor_data(g_ui_sensor_sel)
                For n = 0 To 3
                    lb_databyte(n).Text = g_ui_Data_sensor(g_ui_sensor_sel, n)
                Next

                PictureBox1.Visible = True
                ' Each tick's new images take the place of the last ones, which are disposed.
                Dim old_image As Image = PictureBox1.Image
                Dim old_info_image As Image = Bt_info_sensor(g_ui_sensor_sel).Image
                ' Failure code 3 shows Alarm4 and lbl_sensor_2 without a reset button; code 1
                ' offers bt_reset with lbl_sensor_1 and lbl_sensor_3; any other code shows only
                ' lbl_sensor_1.
                If (g_ui_Data_failure(g_ui_sensor_sel) = 3) Then
                    PictureBox1.Image = New Bitmap(My.Resources.Alarm4)
                    bt_reset.Visible = False
                    lbl_sensor_1.Visible = False
                    lbl_sensor_2.Visible = True
                    lbl_sensor_3.Visible = False
                ElseIf (g_ui_Data_failure(g_ui_sensor_sel) = 1) Then
                    PictureBox1.Image = New Bitmap(My.Resources.Alarm5)
                    bt_reset.Visible = True
                    lbl_sensor_1.Visible = True
                    lbl_sensor_2.Visible = False
                    lbl_sensor_3.Visible = True
                Else
                    PictureBox1.Image = New Bitmap(My.Resources.Alarm5)
                    bt_reset.Visible = False
                    lbl_sensor_1.Visible = True
                    lbl_sensor_2.Visible = False
                    lbl_sensor_3.Visible = False
                End If

                ' Codes other than 0, 1 and 3 leave the sensor button's icon unchanged.
                If (g_ui_Data_failure(g_ui_sensor_sel) = 0) Then
                    Bt_info_sensor(g_ui_sensor_sel).Image = New Bitmap(My.Resources.info2)
                ElseIf (g_ui_Data_failure(g_ui_sensor_sel) = 1) Then
                    Bt_info_sensor(g_ui_sensor_sel).Image = New Bitmap(My.Resources.info3)
                ElseIf (g_ui_Data_failure(g_ui_sensor_sel) = 3) Then
                    Bt_info_sensor(g_ui_sensor_sel).Image = New Bitmap(My.Resources.info4)
                End If
                If Not old_image Is Nothing Then old_image.Dispose()
                ' The identity check keeps the button's current icon from being disposed when no
                ' branch above replaced it.
                If Not old_info_image Is Nothing And Not old_info_image Is Bt_info_sensor(g_ui_sensor_sel).Image Then old_info_image.Dispose()
            End If
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub bt_reset_Click(sender As Object, e As EventArgs) Handles bt_reset.Click
        ' The sensor index is appended as one hex digit, so sensor 2 sends "A6029A02" and sensor
        ' 11 sends "A6029A0B".
        ui_buffer_usb_tx = "A6029A0" + Hex(g_ui_sensor_sel)
        ' The command travels through the shared ui_buffer_usb_tx field, so it must be set before
        ' this call.
        fo_main.f_USB_TX()
    End Sub
End Class
