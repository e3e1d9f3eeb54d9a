Public Class MainWindowTests
    Inherits UiTest

    Private Shared ReadOnly Zeros As String = New String("0"c, 48)

    <Fact>
    Public Sub Start_fills_the_rows_from_the_module()
        Ui.Run(Sub()
                   Ui.PowerOn()
                   Ui.Exchange("A61B9300" & "01" & Zeros)
                   Ui.Exchange("A61B9304" & "B4" & Zeros)
                   Forms.fo_main.Show()
                   Assert.Equal("Sensor - temperature", Cmb_func_output(0).Text)
                   Assert.Equal("Switch - 1-button operation", Cmb_func_output(4).Text)
                   Assert.Equal("unused", Cmb_func_output(1).Text)
                   Assert.Same(Forms.fo_main.GroupBox2, Cmb_func_output(4).Parent)
                   Assert.Equal("Read out", Bt_main_conf(1).Text)
                   Assert.Equal("FFFFFFFF", ui_sensor_ID(0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_without_module_says_so_and_opens_the_window()
        Ui.Run(Sub()
                   Dim message As String = Nothing
                   Ui.WhenShown(Of fo_state)(Sub(f)
                                                 message = f.lb_state.Text
                                                 f.OK_Button.PerformClick()
                                             End Sub)
                   Ui.PowerOn(devices:=0)
                   Forms.fo_main.Show()
                   Assert.Equal("No communication! Please connect SRC-ADO!", message)
                   Assert.True(Forms.fo_main.Visible)
                   Assert.Equal(16, Forms.fo_main.GroupBox1.Controls.Count)
                   Assert.Equal(16, Forms.fo_main.GroupBox2.Controls.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_refuses_a_module_of_hardware_version_2()
        Ui.Run(Sub()
                   Dim message As String = Nothing
                   Ui.WhenShown(Of fo_state)(Sub(f)
                                                 message = f.lb_state.Text
                                                 f.Close()
                                             End Sub)
                   Ui.PowerOn("SRC_ADO 4AO 4DO HV2.0 T2")
                   Dim main As fo_main = Forms.fo_main
                   main.Show()
                   Assert.StartsWith("Wrong Software Version!", message)
                   Assert.EndsWith("HV2.0 T2", message)
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_asks_the_type_of_an_unmarked_module()
        Ui.Run(Sub()
                   Ui.WhenShown(Of fo_type)(Sub(f)
                                                f.rb_type2.Checked = True
                                                f.OK_Button.PerformClick()
                                            End Sub)
                   Ui.StartMain("SRC_ADO 4AO 4DO HV3.1")
                   Assert.Equal("SRC_ADO 4AO 4DO HV3.1 T2", FT_EEPROM_Description)
                   Assert.Contains("Constant - FanCoil", Cmb_func_output(0).Items.Cast(Of String)())
                   Assert.DoesNotContain("Dim - 1-button operation", Cmb_func_output(0).Items.Cast(Of String)())
               End Sub)
    End Sub

    <Fact>
    Public Sub Read_out_reads_the_module_again()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Ui.Exchange("A61B9301" & "02" & Zeros)
                   Bt_main_conf(1).PerformClick()
                   Assert.Equal("Sensor - relative humidity", Cmb_func_output(1).Text)
                   Assert.Equal(2, ui_func_output(1, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Apply_sends_all_outputs_and_sensors()
        Ui.Run(Sub()
                   Ui.StartMain()
                   For i As Integer = 0 To 24
                       ui_func_output(2, i) = i + 1
                   Next
                   ui_func_sensor(3, 0) = 7
                   ui_func_sensor(3, 1) = &H1
                   ui_func_sensor(3, 2) = &H2
                   ui_func_sensor(3, 3) = &H3
                   ui_func_sensor(3, 4) = &H4
                   ui_func_sensor(3, 14) = 1
                   Bt_main_conf(0).PerformClick()
                   Assert.Equal("A61B9402" & "0102030405060708090A0B0C0D0E0F10111213141516171819", Ui.Exchange("A6029402"))
                   Assert.Equal("A6169603" & "07" & "01020304" & "00" & New String("0"c, 16) & "01" & New String("0"c, 10), Ui.Exchange("A6029603"))
                   Assert.Equal("01020304", ui_sensor_ID(3))
               End Sub)
    End Sub

    <Fact>
    Public Sub A_function_that_takes_the_next_output_needs_it_free()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Dim message As String = Nothing
                   Cmb_func_output(1).Text = str_Cmb_func_output(1)
                   Ui.WhenShown(Of fo_state)(Sub(f)
                                                 message = f.lb_state.Text
                                                 f.OK_Button.PerformClick()
                                             End Sub)
                   Cmb_func_output(0).Text = str_Cmb_func_output(75)
                   Assert.Equal("Output used!", message)
                   Assert.Equal(0, Cmb_func_output(0).SelectedIndex)

                   Cmb_func_output(1).SelectedIndex = 0
                   Cmb_func_output(0).Text = str_Cmb_func_output(75)
                   Assert.Equal(str_Cmb_func_output(75), Cmb_func_output(0).Text)
                   Assert.False(Cmb_func_output(1).Enabled)
                   Assert.False(Bt_set_output(1).Enabled)

                   ' AO3 takes AO4; a plain function chosen on AO2 leaves AO4 taken.
                   Cmb_func_output(2).Text = str_Cmb_func_output(76)
                   Cmb_func_output(0).SelectedIndex = 0
                   Cmb_func_output(1).Text = str_Cmb_func_output(1)
                   Assert.False(Cmb_func_output(3).Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub Start_in_French_offers_the_ChangeOver_controllers_of_a_T2_module()
        Ui.Run(Sub()
                   Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("fr-FR")
                   Try
                       Ui.StartMain()
                       Assert.Contains(str_Cmb_func_output(62), Cmb_func_output(0).Items.Cast(Of String)())
                       Assert.Contains(str_Cmb_func_output(92), Cmb_func_output(4).Items.Cast(Of String)())
                   Finally
                       Threading.Thread.CurrentThread.CurrentUICulture = New Globalization.CultureInfo("en-US")
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub Unused_function_clears_the_output_at_once()
        Ui.Run(Sub()
                   Ui.PowerOn()
                   Ui.Exchange("A61B9303" & "01" & "05" & New String("0"c, 46))
                   Forms.fo_main.Show()
                   Cmb_func_output(3).SelectedIndex = 0
                   Bt_set_output(3).PerformClick()
                   Assert.Equal("A61B9403" & New String("0"c, 50), Ui.Exchange("A6029403"))
               End Sub)
    End Sub

    <Fact>
    Public Sub About_shows_the_module_and_End_closes_the_window()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Dim version As String = Nothing
                   Ui.WhenShown(Of fo_about)(Sub(f)
                                                 version = f.lblversion2.Text
                                                 f.Close()
                                             End Sub)
                   Forms.fo_main.mnu_about.PerformClick()
                   Assert.StartsWith("SRC_ADO 4AO 4DO HV3.1 T2 SV", version)

                   Dim main As fo_main = Forms.fo_main
                   Bt_main_conf(3).PerformClick()
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub
    <Fact>
    Public Sub Settings_saved_to_a_file_open_again_and_apply()
        Ui.Run(Sub()
                   Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "srcado-test.ado")
                   IO.File.Delete(file)
                   Ui.PowerOn()
                   Ui.Exchange("A61B9300" & "01" & "05" & New String("0"c, 46))
                   Ui.Exchange("A61692" & "00" & "07" & "AABBCCDD" & "01" & "01" & New String("0"c, 14) & "01" & New String("0"c, 10))
                   Forms.fo_main.Show()
                   ui_func_output(7, 50) = 5
                   ui_func_sensor(14, 50) = 6
                   ' A place that cannot be written is reported.
                   Dim message As String = Nothing
                   Ui.ChooseFile("/proc/srcado-test.ado")
                   Ui.WhenMessageShown(Sub(text) message = text)
                   Forms.fo_main.mnu_save.PerformClick()
                   Assert.Contains("/proc/srcado-test.ado", message)
                   Ui.ChooseFile(file)
                   Forms.fo_main.mnu_save.PerformClick()
                   Dim lines() As String = IO.File.ReadAllLines(file)
                   Assert.Equal("SRC_ADO 4AO 4DO HV3.1 T2", lines(2))
                   Assert.StartsWith("1;5;0;", lines(4))
                   Assert.StartsWith("AABBCCDD;7;170;187;204;221;1;1;", lines(12))

                   ' A module without settings: Open, then Apply sends the file's settings.
                   Ui.Exchange("A6029500")
                   Ui.Exchange("A61B9300" & New String("0"c, 50))
                   Bt_main_conf(1).PerformClick()
                   ui_func_output(7, 50) = 0
                   ui_func_sensor(14, 50) = 0
                   Ui.ChooseFile(file)
                   Forms.fo_main.mnu_open.PerformClick()
                   Assert.Equal("Sensor - temperature", Cmb_func_output(0).Text)
                   Assert.Equal(5, ui_func_output(7, 50))
                   Assert.Equal(6, ui_func_sensor(14, 50))
                   Bt_main_conf(0).PerformClick()
                   Assert.StartsWith("A61B94000105", Ui.Exchange("A6029400"))
                   Assert.StartsWith("A6169600" & "07AABBCCDD0101", Ui.Exchange("A6029600"))
               End Sub)
    End Sub

    ' A file of another version, typed module or not, and a file with a value that is no number are
    ' refused with a message, before the value reaches the output.
    <Theory>
    <InlineData("SRC_ADO 4AO 4DO HV2.0", "1;5;", "Wrong version.")>
    <InlineData("SRC_ADO 4AO 4DO HV2.0 T2", "1;5;", "Wrong version.")>
    <InlineData("SRC_ADO 4AO 4DO HV3.1 T2", "x;5;", "Conversion from string ""x"" to type 'Integer' is not valid.")>
    Public Sub A_settings_file_of_another_version_or_with_a_wrong_value_is_refused(ByVal description As String, ByVal output As String, ByVal expected As String)
        Ui.Run(Sub()
                   Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), "srcado-test-v2.ado")
                   IO.File.WriteAllLines(file, {"01.01.2020", "FT1", description, "", output})
                   Ui.StartMain()
                   Dim message As String = Nothing
                   Ui.ChooseFile(file)
                   Ui.WhenMessageShown(Sub(text) message = text)
                   Forms.fo_main.mnu_open.PerformClick()
                   Assert.Equal(expected, message)
                   Assert.Equal(0, ui_func_output(0, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Help_and_the_About_links_go_to_xdg_open()
        Ui.Run(Sub()
                   Dim bin As String = IO.Path.Combine(IO.Path.GetTempPath(), "srcado-bin")
                   Dim opened As String = IO.Path.Combine(bin, "opened.txt")
                   Dim link As Action(Of LinkLabel) = Sub(l) GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(l, {New LinkLabelLinkClickedEventArgs(Nothing)})
                   IO.Directory.CreateDirectory(bin)
                   IO.File.Delete(opened)
                   IO.File.Delete(IO.Path.Combine(bin, "xdg-open"))
                   Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
                   Ui.StartMain()
                   ' Without xdg-open a link opens nothing and the program goes on.
                   Ui.WhenShown(Of fo_about)(Sub(f)
                                                 link(f.lblHyperlink)
                                                 f.Close()
                                             End Sub)
                   Forms.fo_main.mnu_about.PerformClick()

                   IO.File.WriteAllText(IO.Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> " & opened & vbLf)
                   Process.Start("chmod", "+x " & IO.Path.Combine(bin, "xdg-open")).WaitForExit()
                   Forms.fo_main.mnu_help.PerformClick()
                   Ui.WhenShown(Of fo_about)(Sub(f)
                                                 link(f.lblHyperlink)
                                                 link(f.lblemail)
                                                 f.Close()
                                             End Sub)
                   Forms.fo_main.mnu_about.PerformClick()
                   Ui.Wait(1000)
                   Assert.Equal({IO.Path.Combine(Application.StartupPath, "Doc", "src_ado_eng.pdf"), "http://www.dornevia.example", "mailto:email@dornevia.example"}, IO.File.ReadAllLines(opened).OrderBy(Function(l) l, StringComparer.Ordinal))
               End Sub)
    End Sub
End Class
