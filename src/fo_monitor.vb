''' <summary>
''' A sensor monitor form that builds one row of controls per channel (0 to 14) and eight
''' NumericUpDown scale limits, grouped as four low/high pairs, one pair per data-byte column. When
''' the read checkbox is ticked, Timer1 polls one channel per tick and shows its four raw bytes
''' rescaled through the matching pairs. read_channel then steps to the next channel, wrapping from
''' 14 back to 0. On closing, the timer is stopped, the eight limits are copied into g_scale_data so
''' the next load restores them, and the controls added at load are removed from their group boxes.
''' </summary>
Public Class fo_monitor
    ''SENSOR TAB
    Friend Lb_data_byte(15, 4) As Label
    ''' <summary>
    ''' Indexes 0 to 7 are used: even entries caption the low limit of a pair and odd entries the
    ''' high limit.
    ''' </summary>
    Friend Lb_scale(30) As Label
    ''' <summary>
    ''' Entry 2*k is the low and 2*k+1 the high scale limit for data-byte column k.
    ''' </summary>
    Friend NUUPDO_scale_sensor(30) As NumericUpDown
    ''' <summary>
    ''' The channel the next timer tick reads. It starts at 0 and is advanced by f_read_sensor.
    ''' </summary>
    Friend read_channel As Integer

    Private Sub fo_Monitor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Errors are ignored so that one failed removal does not stop the rest of the cleanup or
        ' the saving of the scales.
        On Error Resume Next
        ' The timer is stopped before the labels are removed, so a tick cannot write to a row that
        ' is being taken down.
        Timer1.Enabled = False
        Cb_read_data_byte.Checked = False

        '' CLose form
        Dim Index_Main As Integer
        ''SENSOR TAB
        For Index_Main = 0 To 7
            GroupBox1.Controls.Remove(Lb_sensor(Index_Main))
        Next

        Dim Index2 As Integer
        For Index_Main = 0 To 14
            For Index2 = 0 To 3
                GroupBox1.Controls.Remove(Lb_data_byte(Index_Main, Index2))
            Next
            GroupBox1.Controls.Remove(Cb_func_sensor(Index_Main))
            GroupBox1.Controls.Remove(Lb_channel(Index_Main))
            GroupBox1.Controls.Remove(Cmb_typ_sensor(Index_Main))
            GroupBox1.Controls.Remove(Lb_sensorID(Index_Main))
            GroupBox1.Controls.Remove(Bt_info_sensor(Index_Main))
            GroupBox1.Controls.Remove(Lb_sensor(Index_Main))
        Next

        Dim index_sensor As Integer
        ' The limits are saved before their controls are removed. f_para_sensor_tab loads them
        ' back into the boxes on the next open.
        For index_sensor = 0 To 7
            g_scale_data(index_sensor) = CType(NUUPDO_scale_sensor(index_sensor).Value, Integer)
        Next

        For Index2 = 0 To 3
            GroupBox2.Controls.Remove(Lb_scale(Index2 * 2))
            GroupBox2.Controls.Remove(Lb_scale(Index2 * 2 + 1))
            GroupBox2.Controls.Remove(NUUPDO_scale_sensor(Index2 * 2))
            ' This undoes the AddHandler from f_para_sensor_tab for each box.
            RemoveHandler NUUPDO_scale_sensor(Index2 * 2).Validating, AddressOf GroupBoxNUUPDO_scale_sensor_Validating
            GroupBox2.Controls.Remove(NUUPDO_scale_sensor(Index2 * 2 + 1))
            RemoveHandler NUUPDO_scale_sensor(Index2 * 2 + 1).Validating, AddressOf GroupBoxNUUPDO_scale_sensor_Validating
        Next
    End Sub

    Private Sub fo_monitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.CenterToScreen()
        g_mo_var.f_language(4)
        f_para_sensor_tab()
    End Sub

    ''SENSOR TAB

    Public Function f_para_sensor_tab() As Integer
        On Error Resume Next
        f_window_sensor_lbl(0)
        Dim Index_Main As Integer
        For Index_Main = 0 To 7
            GroupBox1.Controls.Add(Lb_sensor(Index_Main))
        Next
        Dim Index2 As Integer
        For Index_Main = 0 To 14
            For Index2 = 0 To 3
                Lb_data_byte(Index_Main, Index2) = New Label
                ' All four labels in a row share the channel number as their Name.
                Lb_data_byte(Index_Main, Index2).Name = Index_Main.ToString
                Lb_data_byte(Index_Main, Index2).Text = 0
                Lb_data_byte(Index_Main, Index2).BorderStyle = BorderStyle.Fixed3D
                Lb_data_byte(Index_Main, Index2).BackColor = Color.White
                ' Columns are 45 px apart from x=515 and rows 27 px apart from y=50, so row 2,
                ' column 1 sits at (560, 104).
                Lb_data_byte(Index_Main, Index2).Location = New Point(515 + Index2 * 45, 50 + Index_Main * 27)
                Lb_data_byte(Index_Main, Index2).Size = New Size(40, 20)
                GroupBox1.Controls.Add(Lb_data_byte(Index_Main, Index2))
            Next
            f_window_sensor(Index_Main)
            GroupBox1.Controls.Add(Lb_channel(Index_Main))
            GroupBox1.Controls.Add(Cmb_typ_sensor(Index_Main))
            GroupBox1.Controls.Add(Lb_sensorID(Index_Main))
            GroupBox1.Controls.Add(Bt_info_sensor(Index_Main))
            ToolTip1.SetToolTip(Bt_info_sensor(Index_Main), str_tooltip(7))
            ' The info button is placed at x=490, just left of the byte labels on the same row.
            Bt_info_sensor(Index_Main).Location = New Point(490, 50 + Index_Main * 27)
        Next
        ' A second pass fills each row's device and ID only after every row has been added.
        For Index_Main = 0 To 14
            f_set_sensor(Index_Main)
        Next
        ' scale tab
        ' add scale label, NumericUpDown on goupbox2
        For Index2 = 0 To 3
            Lb_scale(Index2 * 2) = New Label
            ' The Name holds the array index. The Validating handler turns it back into an index
            ' with CType.
            Lb_scale(Index2 * 2).Name = (Index2 * 2).ToString
            Lb_scale(Index2 * 2).Text = 0
            ' Pairs are 120 px apart: the low label is at x=20+120*k and the high label at
            ' 80+120*k, so pair 1 sits at 140 and 200.
            Lb_scale(Index2 * 2).Location = New Point(20 + 60 * Index2 * 2, 45)
            Lb_scale(Index2 * 2).Size = New Size(50, 18)
            Lb_scale(Index2 * 2).BorderStyle = BorderStyle.Fixed3D
            GroupBox2.Controls.Add(Lb_scale(Index2 * 2))
            Lb_scale(Index2 * 2 + 1) = New Label
            Lb_scale(Index2 * 2 + 1).Name = (Index2 * 2 + 1).ToString
            Lb_scale(Index2 * 2 + 1).Text = 255
            Lb_scale(Index2 * 2 + 1).Location = New Point(80 + 60 * Index2 * 2, 45)
            Lb_scale(Index2 * 2 + 1).Size = New Size(50, 18)
            Lb_scale(Index2 * 2 + 1).BorderStyle = BorderStyle.Fixed3D
            GroupBox2.Controls.Add(Lb_scale(Index2 * 2 + 1))

            NUUPDO_scale_sensor(Index2 * 2) = New NumericUpDown
            NUUPDO_scale_sensor(Index2 * 2).Name = (Index2 * 2).ToString
            NUUPDO_scale_sensor(Index2 * 2).Size = New Size(50, 20)
            NUUPDO_scale_sensor(Index2 * 2).RightToLeft = RightToLeft.Inherit
            NUUPDO_scale_sensor(Index2 * 2).BackColor = Color.White
            NUUPDO_scale_sensor(Index2 * 2).Location = New Point(20 + 60 * Index2 * 2, 67)
            ' Both limits accept -255 to 255. The low box keeps its default of 0, and the high box
            ' below is set to 255.
            NUUPDO_scale_sensor(Index2 * 2).Minimum = -255
            NUUPDO_scale_sensor(Index2 * 2).Maximum = 255
            NUUPDO_scale_sensor(Index2 * 2).Increment = 1
            NUUPDO_scale_sensor(Index2 * 2).DecimalPlaces = 0
            GroupBox2.Controls.Add(NUUPDO_scale_sensor(Index2 * 2))
            AddHandler NUUPDO_scale_sensor(Index2 * 2).Validating, AddressOf GroupBoxNUUPDO_scale_sensor_Validating

            NUUPDO_scale_sensor(Index2 * 2 + 1) = New NumericUpDown
            NUUPDO_scale_sensor(Index2 * 2 + 1).Name = (Index2 * 2 + 1).ToString
            NUUPDO_scale_sensor(Index2 * 2 + 1).Size = New Size(50, 20)
            NUUPDO_scale_sensor(Index2 * 2 + 1).RightToLeft = RightToLeft.Inherit
            NUUPDO_scale_sensor(Index2 * 2 + 1).BackColor = Color.White
            NUUPDO_scale_sensor(Index2 * 2 + 1).Location = New Point(80 + 60 * Index2 * 2, 67)
            NUUPDO_scale_sensor(Index2 * 2 + 1).Minimum = -255
            NUUPDO_scale_sensor(Index2 * 2 + 1).Maximum = 255
            NUUPDO_scale_sensor(Index2 * 2 + 1).Value = 255
            NUUPDO_scale_sensor(Index2 * 2 + 1).Increment = 1
            NUUPDO_scale_sensor(Index2 * 2 + 1).DecimalPlaces = 0
            GroupBox2.Controls.Add(NUUPDO_scale_sensor(Index2 * 2 + 1))
            AddHandler NUUPDO_scale_sensor(Index2 * 2 + 1).Validating, AddressOf GroupBoxNUUPDO_scale_sensor_Validating
        Next

        For Index_Main = 0 To 7
            ' The saved limits replace the 0/255 defaults set above.
            NUUPDO_scale_sensor(Index_Main).Value = g_scale_data(Index_Main)
        Next
    End Function

    Private Sub GroupBoxNUUPDO_scale_sensor_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer
        Dim sender_ui As NumericUpDown
        sender_ui = DirectCast(sender, NumericUpDown)
        ' The sender's Name is its index in NUUPDO_scale_sensor.
        i = CType(sender_ui.Name, Integer)
        On Error Resume Next
        With NUUPDO_scale_sensor(i)
            ' The value is clamped into Minimum..Maximum. Text is then rewritten so the shown text
            ' matches the clamped Value.
            If (.Value > .Maximum) Then .Value = .Maximum
            If (.Value < .Minimum) Then .Value = .Minimum
            .Text = .Value.ToString
        End With
    End Sub

    Public Function f_set_sensor(ByVal Index As Integer) As Integer
        On Error Resume Next
        ' Column 14 of ui_func_sensor selects which device name from str_cmb_device to show.
        Dim des_sensor As Integer = ui_func_sensor(Index, 14)
        Cmb_typ_sensor(Index).Items.Add(0)
        Cmb_typ_sensor(Index).Items.Add(str_cmb_device(des_sensor))
        Cmb_typ_sensor(Index).Text = str_cmb_device(des_sensor)
        Lb_sensorID(Index).Text = ui_sensor_ID(Index)
        ' The combo is disabled, so the device type is shown but cannot be changed here.
        Cmb_typ_sensor(Index).Enabled = False
        Cmb_typ_sensor(Index).BackColor = Color.White
        ' An ID of "FFFFFFFF" or Nothing disables the info button for that row.
        If ui_sensor_ID(Index) = "FFFFFFFF" Or ui_sensor_ID(Index) = Nothing Then
            Bt_info_sensor(Index).Enabled = False
        Else
            Bt_info_sensor(Index).Enabled = True
        End If
    End Function

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        f_read_sensor()
    End Sub

    Public Function f_read_sensor() As Integer
        On Error Resume Next
        Dim Index_Main As Integer = read_channel
        Dim Index2 As Integer
        ' This fills row Index_Main of g_ui_Data_sensor before it is displayed.
        f_read_sensor_data(Index_Main)
        For Index2 = 0 To 3
            ' The expression works out to low + raw/255*(high-low), rounded to one decimal. With
            ' low -100, high 100 and raw 51 it gives -100 + 0.2*200 = -60.
            Lb_data_byte(Index_Main, Index2).Text = Math.Round(-((g_ui_Data_sensor(Index_Main, Index2) / 255) * (NUUPDO_scale_sensor(Index2 * 2).Value - NUUPDO_scale_sensor(Index2 * 2 + 1).Value) - NUUPDO_scale_sensor(Index2 * 2).Value), 1)
        Next
        ' One channel is read per tick, so a full sweep of channels 0 to 14 takes 15 ticks.
        If read_channel < 14 Then
            read_channel = read_channel + 1
        Else
            read_channel = 0
        End If
    End Function

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Polling stops here before Close. FormClosing also turns the timer off.
        Timer1.Enabled = False
        Me.Close()
    End Sub

    Private Sub Cb_read_data_byte_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cb_read_data_byte.CheckedChanged
        ' The checkbox is the only switch for polling: ticking it starts Timer1 and clearing it
        ' stops it.
        If Cb_read_data_byte.Checked = True Then
            Timer1.Enabled = True
        Else
            Timer1.Enabled = False
        End If
    End Sub

End Class
