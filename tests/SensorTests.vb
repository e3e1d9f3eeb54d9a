''' <summary>
''' Exercises the sensor rows of the output dialogs (teaching, deleting and the info window), plus
''' the monitor and test windows, each test inside Ui.Run. InSensorDialog opens the AO1 dialog for
''' function code 1 on its sensor tab. A learn completes when a telegram line is appended to the
''' Ui.Radio file once the fo_state window shows. Learned stores a slot record with one A616 frame,
''' so those tests start from Ui.PowerOn and only then show fo_main, which reads the stored sensors.
''' Replies to A60296 plus a two-digit hex slot are read by position: the ID from character 10,
''' column n at 8 + 2n.
''' </summary>
Public Class SensorTests
    Inherits UiTest

    ' AO1 set to the temperature sensor function; the action runs in its open dialog, on the
    ' sensor tab.
    Private Shared Sub InSensorDialog(ByVal action As Action(Of fo_sensor))
        Cmb_func_output(0).Text = str_Cmb_func_output(1)
        Ui.WhenShown(Of fo_sensor)(Sub(f)
                                       f.TabControl1.SelectedTab = f.TabPage2
                                       action(f)
                                   End Sub)
        Bt_set_output(0).PerformClick()
    End Sub

    ' A learned sensor in a slot: type 1 (room operating panel), allocated to AO1 with function
    ' allocation (column 6) and to AO2 with other_use (column 7).
    Private Shared Sub Learned(ByVal slot As Integer, ByVal id As String, ByVal allocation As String, Optional ByVal other_use As String = "00")
        Ui.Exchange("A61692" & "0" & Hex(slot) & "07" & id & "01" & allocation & other_use & "000000000000" & "01" & "0000000000")
    End Sub

    <Fact>
    Public Sub Learn_takes_the_sensor_whose_learn_button_is_pressed()
        Ui.Run(Sub()
                   Ui.StartMain()
                   InSensorDialog(Sub(f)
                                      Cmb_typ_sensor(2).SelectedIndex = 1
                                      Ui.WhenShown(Of fo_state)(Sub(s) IO.File.AppendAllText(Ui.Radio, "0180A3F2 12 34 56 78" & vbLf))
                                      Bt_learn_sensor(2).PerformClick()
                                      Assert.Equal("0180A3F2", Lb_sensorID(2).Text)
                                      Assert.False(Bt_learn_sensor(2).Enabled)
                                      Assert.True(Bt_delete_sensor(2).Enabled)
                                      Cb_func_sensor(2).Checked = True
                                      f.OK_Button.PerformClick()
                                  End Sub)
                   ' Slot 2 holds the sensor, of type 1, serving function 1 on AO1.
                   Dim reply As String = Ui.Exchange("A6029602")
                   Assert.Equal("0180A3F2", reply.Substring(10, 8))
                   Assert.Equal("01", reply.Substring(8 + 2 * 6, 2))
                   Assert.Equal("01", reply.Substring(8 + 2 * 14, 2))
                   Assert.False(Forms.fo_main.Timer1.Enabled)
               End Sub)
    End Sub

    ' The row of an empty slot in the switch dialog starts with its tick box disabled (type 0);
    ' once a sensor is taught in there, the dialog's rules for its type decide.
    <Theory>
    <InlineData(180, "B4")>
    <InlineData(200, "C8")>
    Public Sub A_sensor_taught_in_the_switch_dialog_can_be_allocated_at_once(ByVal code As Integer, ByVal allocation As String)
        Ui.Run(Sub()
                   Ui.StartMain()
                   Cmb_func_output(4).Text = str_Cmb_func_output(code)
                   Ui.WhenShown(Of fo_switch)(Sub(f)
                                                  f.TabControl1.SelectedTab = f.TabPage2
                                                  Assert.False(Cb_func_sensor(2).Enabled)
                                                  Cmb_typ_sensor(2).SelectedIndex = 1
                                                  Ui.WhenShown(Of fo_state)(Sub(s) IO.File.AppendAllText(Ui.Radio, "0180A3F2 12 34 56 78" & vbLf))
                                                  Bt_learn_sensor(2).PerformClick()
                                                  Assert.True(Cb_func_sensor(2).Enabled)
                                                  Cb_func_sensor(2).Checked = True
                                                  f.OK_Button.PerformClick()
                                              End Sub)
                   Bt_set_output(4).PerformClick()
                   Assert.Equal(allocation, Ui.Exchange("A6029602").Substring(8 + 2 * 10, 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub Learn_needs_a_device_type_and_cancel_leaves_the_slot_empty()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Dim message As String = Nothing
                   InSensorDialog(Sub(f)
                                      Ui.WhenShown(Of fo_state)(Sub(s)
                                                                    message = s.lb_state.Text
                                                                    s.OK_Button.PerformClick()
                                                                End Sub)
                                      Bt_learn_sensor(2).PerformClick()
                                      Assert.Equal("No device type selected!", message)

                                      Cmb_typ_sensor(2).SelectedIndex = 1
                                      Ui.WhenShown(Of fo_state)(Sub(s) s.Cancel_Button.PerformClick())
                                      Bt_learn_sensor(2).PerformClick()
                                      Assert.False(Forms.fo_main.Timer1.Enabled)
                                      IO.File.AppendAllText(Ui.Radio, "0180A3F2 12 34 56 78" & vbLf)
                                      f.Cancel_Button.PerformClick()
                                  End Sub)
                   Assert.Equal("FFFFFFFF", Ui.Exchange("A6029602").Substring(10, 8))
               End Sub)
    End Sub

    <Fact>
    Public Sub Delete_empties_the_slot_unless_another_output_uses_it()
        Ui.Run(Sub()
                   Ui.PowerOn()
                   Learned(4, "11223344", "01")
                   Learned(5, "55667788", "01", "02")
                   Learned(6, "99AABBCC", "01")
                   Forms.fo_main.Show()
                   Dim message As String = Nothing, lost As String = Nothing
                   InSensorDialog(Sub(f)
                                      Ui.WhenShown(Of fo_delete)(Sub(d) d.OK_Button.PerformClick())
                                      Bt_delete_sensor(4).PerformClick()
                                      Assert.Equal("FFFFFFFF", Lb_sensorID(4).Text)
                                      Assert.True(Bt_learn_sensor(4).Enabled)

                                      Ui.WhenShown(Of fo_state)(Sub(s)
                                                                    message = s.lb_state.Text
                                                                    s.OK_Button.PerformClick()
                                                                End Sub)
                                      Bt_delete_sensor(5).PerformClick()

                                      ' Without the link nothing is read back, so the row keeps its sensor.
                                      f_close_FTDI()
                                      Ui.WhenShown(Of fo_delete)(Sub(d) d.OK_Button.PerformClick())
                                      Ui.WhenShown(Of fo_state)(Sub(s)
                                                                    lost = s.lb_state.Text
                                                                    s.OK_Button.PerformClick()
                                                                End Sub)
                                      Bt_delete_sensor(6).PerformClick()
                                      Assert.Equal("99AABBCC", Lb_sensorID(6).Text)
                                      f.Cancel_Button.PerformClick()
                                  End Sub)
                   Assert.Equal("FFFFFFFF", Ui.Exchange("A6029604").Substring(10, 8))
                   Assert.Equal("Sensor is allocated to an other output!", message)
                   Assert.Equal("55667788", Ui.Exchange("A6029605").Substring(10, 8))
                   Assert.Equal("No communication! Please connect SRC-ADO!", lost)
               End Sub)
    End Sub

    <Fact>
    Public Sub Delete_in_the_fan_dialog_offers_the_fan_devices_again()
        Ui.Run(Sub()
                   Ui.PowerOn()
                   Learned(6, "11223344", "14")
                   Forms.fo_main.Show()
                   Cmb_func_output(0).Text = str_Cmb_func_output(20)
                   Ui.WhenShown(Of fo_fan)(Sub(f)
                                               f.TabControl1.SelectedTab = f.TabPage2
                                               Ui.WhenShown(Of fo_delete)(Sub(d) d.OK_Button.PerformClick())
                                               Bt_delete_sensor(6).PerformClick()
                                               Assert.Equal({str_cmb_device(0), str_cmb_device(1), str_cmb_device(2)}, Cmb_typ_sensor(6).Items.Cast(Of String)())
                                               f.Cancel_Button.PerformClick()
                                           End Sub)
                   Bt_set_output(0).PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub Sensor_info_shows_the_data_and_resets_a_failure()
        Ui.Run(Sub()
                   Ui.PowerOn()
                   Learned(0, "AABBCCDD", "01")
                   Learned(11, "0000000B", "01")
                   IO.File.WriteAllText(Ui.Radio, "AABBCCDD 12 34 56 78" & vbLf)
                   Forms.fo_main.Show()
                   Dim data As String = Nothing
                   Dim reset_shown As Boolean
                   Dim replaced As Drawing.Image() = Nothing
                   InSensorDialog(Sub(f)
                                      Ui.WhenShown(Of fo_info)(Sub(i)
                                                                   Ui.Wait(400)
                                                                   data = String.Join(" ", i.lb_databyte.Take(4).Select(Function(l) l.Text))
                                                                   replaced = {i.PictureBox1.Image, Bt_info_sensor(0).Image}
                                                                   Ui.Wait(300)
                                                                   i.OK_Button.PerformClick()
                                                               End Sub)
                                      Bt_info_sensor(0).PerformClick()
                                      Ui.WhenShown(Of fo_info)(Sub(i)
                                                                   Ui.Wait(400)
                                                                   reset_shown = i.bt_reset.Visible
                                                                   i.bt_reset.PerformClick()
                                                                   i.OK_Button.PerformClick()
                                                               End Sub)
                                      Bt_info_sensor(11).PerformClick()
                                      f.Cancel_Button.PerformClick()
                                  End Sub)
                   Assert.Equal("18 52 86 120", data)
                   ' Each tick's images replace the last ones, which are disposed.
                   Assert.All(replaced, Sub(image) Assert.ThrowsAny(Of ArgumentException)(Function() image.Width))
                   Assert.True(reset_shown)
                   Assert.EndsWith("00", Ui.Exchange("A602980B"))
               End Sub)
    End Sub

    <Fact>
    Public Sub Monitor_shows_the_data_bytes_scaled_by_the_limits()
        Ui.Run(Sub()
                   Ui.PowerOn()
                   Learned(0, "AABBCCDD", "01")
                   IO.File.WriteAllText(Ui.Radio, "AABBCCDD 12 34 56 FF" & vbLf)
                   Forms.fo_main.Show()
                   Dim raw As String = Nothing, scaled As String = Nothing
                   Ui.WhenShown(Of fo_monitor)(Sub(m)
                                                   m.read_channel = 0
                                                   m.f_read_sensor()
                                                   raw = String.Join(" ", Enumerable.Range(0, 4).Select(Function(k) m.Lb_data_byte(0, k).Text))
                                                   m.NUUPDO_scale_sensor(0).Value = -100
                                                   m.NUUPDO_scale_sensor(1).Value = 100
                                                   m.read_channel = 0
                                                   m.f_read_sensor()
                                                   scaled = m.Lb_data_byte(0, 0).Text
                                                   m.OK_Button.PerformClick()
                                               End Sub)
                   Bt_main_conf(2).PerformClick()
                   Assert.Equal("18 52 86 255", raw)
                   Assert.Equal("-85.9", scaled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Test_sets_analog_outputs_and_relays()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Ui.WhenShown(Of fo_test)(Sub(t)
                                                t.NUUPDO_analog(1).Value = 4
                                                t.Bt_set_analog(1).PerformClick()
                                                t.Bt_set_relais_on(2).PerformClick()
                                                t.bt_cancel.PerformClick()
                                            End Sub)
                   Forms.fo_main.mnu_test.PerformClick()
                   Assert.Same(Forms.fo_main.GroupBox1, Lbl_output(0).Parent)
                   Assert.Equal("A603990166", Ui.Exchange("A6029901"))
                   Assert.Equal("A603990601", Ui.Exchange("A6029906"))
               End Sub)
    End Sub
End Class
