''' <summary>
''' Drives the output dialogs through the main window, each test running on the UI thread inside
''' Ui.Run after Ui.StartMain. InDialog picks a function code for an output and queues the action
''' with Ui.WhenShown before clicking the set button, because that click opens the dialog modally
''' and only returns once it closes. SetControls and ReadControls share one key syntax: a letter n,
''' r, c, d or i, plus an index. So a round-trip test can compare the string it wrote with the one
''' read back. ReadControls uses only the text before "=", which lets it take bare keys such as "n10
''' n11".
''' </summary>
Public Class OutputDialogTests
    Inherits UiTest

    ' Opens the dialog of the function on the output; the action runs in it.
    Private Shared Sub InDialog(Of T As Form)(ByVal output As Integer, ByVal code As Integer, ByVal action As Action(Of T))
        Cmb_func_output(output).Text = str_Cmb_func_output(code)
        Ui.WhenShown(Of T)(action)
        Bt_set_output(output).PerformClick()
    End Sub

    ' Sets ("n4=1.5 c1=3 ...") or reads the output tab's controls: nK spinner K, rK range spinner K,
    ' cK combo K, d data byte combo, i evaluation combo.
    Private Shared Sub SetControls(ByVal f As Form, ByVal values As String)
        For Each item As String In values.Split(" "c)
            Dim key As String = item.Split("="c)(0)
            Dim value As Decimal = Decimal.Parse(item.Split("="c)(1), Globalization.CultureInfo.InvariantCulture)
            Dim k As Integer = If(key.Length > 1, CInt(key.Substring(1)), 0)
            Select Case key(0)
                Case "n"c : NUUPDO_parameter_sensor(k).Value = value
                Case "r"c : NUUPDO_parameter_range(k).Value = value
                Case "c"c : Cmb_parameter_output(k).SelectedIndex = CInt(value)
                Case "d"c : DirectCast(f.Controls.Find("cmb_data_byte", True)(0), ComboBox).SelectedIndex = CInt(value)
                Case "i"c : DirectCast(f.Controls.Find("cmb_individuell", True)(0), ComboBox).SelectedIndex = CInt(value)
            End Select
        Next
    End Sub

    Private Shared Function ReadControls(ByVal f As Form, ByVal values As String) As String
        Return String.Join(" ", values.Split(" "c).Select(Function(item)
                                                              Dim key As String = item.Split("="c)(0)
                                                              Dim k As Integer = If(key.Length > 1, CInt(key.Substring(1)), 0)
                                                              Dim shown As Object = Nothing
                                                              Select Case key(0)
                                                                  Case "n"c : shown = NUUPDO_parameter_sensor(k).Value
                                                                  Case "r"c : shown = NUUPDO_parameter_range(k).Value
                                                                  Case "c"c : shown = Cmb_parameter_output(k).SelectedIndex
                                                                  Case "d"c : shown = DirectCast(f.Controls.Find("cmb_data_byte", True)(0), ComboBox).SelectedIndex
                                                                  Case "i"c : shown = DirectCast(f.Controls.Find("cmb_individuell", True)(0), ComboBox).SelectedIndex
                                                              End Select
                                                              Return key & "=" & Convert.ToString(shown, Globalization.CultureInfo.InvariantCulture)
                                                          End Function))
    End Function

    <Theory>
    <InlineData("T2", 0, 1, "fo_sensor")>
    <InlineData("T2", 0, 20, "fo_fan")>
    <InlineData("T3", 0, 30, "fo_switch")>
    <InlineData("T2", 0, 60, "fo_thermostat")>
    <InlineData("T2", 4, 90, "fo_thermostat")>
    <InlineData("T2", 4, 110, "fo_fan")>
    <InlineData("T1", 4, 120, "fo_thermostat")>
    <InlineData("T2", 4, 150, "fo_digital")>
    <InlineData("T2", 4, 180, "fo_switch")>
    Public Sub Each_function_opens_its_dialog(ByVal type As String, ByVal output As Integer, ByVal code As Integer, ByVal dialog As String)
        Ui.Run(Sub()
                   Ui.StartMain("SRC_ADO 4AO 4DO HV3.1 " & type)
                   Dim opened As String = Nothing
                   InDialog(Of Form)(output, code, Sub(f)
                                                       opened = f.GetType().Name
                                                       f.Close()
                                                   End Sub)
                   Assert.Equal(dialog, opened)
               End Sub)
    End Sub

    ' Values set in the output tab and sent with OK show again when the dialog opens anew.
    <Theory>
    <InlineData(0, 1, "c1=3 n11=-20 n12=60 n13=-10 n14=50 n4=-1.6 n7=2 n8=9")>
    <InlineData(0, 2, "c1=0 n7=1.5 n8=10")>
    <InlineData(0, 3, "c1=11 n7=0 n8=7.7")>
    <InlineData(0, 4, "c1=1 n7=1 n8=9 n11=100 n12=20000 n13=200 n14=1500")>
    <InlineData(0, 5, "i=0 c1=5 d=2 n7=0.5 n8=8.5 n11=10 n12=200 n13=20 n14=180")>
    <InlineData(0, 5, "i=1 c1=0 d=3 r4=5 r5=50 r6=1 r7=51 r8=100 r9=3.3 r10=101 r11=150 r12=5 r13=151 r14=200 r15=7.5 r16=201 r17=255 r18=10")>
    <InlineData(0, 20, "c1=2 c3=1 n4=10 n5=60 n6=90 n10=30")>
    <InlineData(4, 112, "c1=4 c3=2 n4=20 n5=40 n6=80 n10=12")>
    <InlineData(0, 60, "n10=12 n11=30 n12=20.1 n13=23.5")>
    <InlineData(0, 30, "n7=5 n8=9", "T3")>
    Public Sub Output_parameters_reopen_as_they_were_sent(ByVal output As Integer, ByVal code As Integer, ByVal values As String, Optional ByVal type As String = "T2")
        Ui.Run(Sub()
                   Ui.StartMain("SRC_ADO 4AO 4DO HV3.1 " & type)
                   Dim shown As String = Nothing
                   InDialog(Of Form)(output, code, Sub(f)
                                                       SetControls(f, values)
                                                       DirectCast(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                                   End Sub)
                   InDialog(Of Form)(output, code, Sub(f)
                                                       shown = ReadControls(f, values)
                                                       f.Close()
                                                   End Sub)
                   Assert.Equal(values, shown)
               End Sub)
    End Sub

    ' In the controller dialog the upper measuring limit stays above the lower one: a typed lower
    ' limit of 125 ends at 124 and pushes the upper limit to 125.
    <Fact>
    Public Sub Controller_upper_limit_stays_above_the_lower_limit()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Dim shown As String = Nothing
                   InDialog(Of fo_thermostat)(0, 60, Sub(f)
                                                         NUUPDO_parameter_sensor(11).Value = 30
                                                         NUUPDO_parameter_sensor(10).Text = "125"
                                                         GetType(UpDownBase).GetProperty("UserEdit", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(NUUPDO_parameter_sensor(10), True)
                                                         GetType(Control).GetMethod("OnValidating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(NUUPDO_parameter_sensor(10), {New ComponentModel.CancelEventArgs()})
                                                         shown = ReadControls(f, "n10 n11")
                                                         f.Close()
                                                     End Sub)
                   Assert.Equal("n10=124 n11=125", shown)
               End Sub)
    End Sub

    <Fact>
    Public Sub Apply_sends_the_output_and_Cancel_discards()
        Ui.Run(Sub()
                   Ui.StartMain()
                   InDialog(Of fo_sensor)(0, 2, Sub(f)
                                                    NUUPDO_parameter_sensor(7).Value = 3
                                                    f.Apply_Button.PerformClick()
                                                    NUUPDO_parameter_sensor(7).Value = 5
                                                    f.Cancel_Button.PerformClick()
                                                End Sub)
                   Assert.Equal("A61B9400" & "02" & "20" & "00" & "05", Ui.Exchange("A6029400").Substring(0, 16))
                   Assert.Equal("4C", Ui.Exchange("A6029400").Substring(22, 2))
               End Sub)
    End Sub

    <Fact>
    Public Sub Live_output_value_shows_in_the_info_and_while_polling()
        Ui.Run(Sub()
                   Ui.StartMain()
                   Ui.Exchange("A60497020366")
                   Dim info As String = Nothing, polled As String = Nothing
                   Ui.WhenShown(Of fo_info)(Sub(f)
                                                Ui.Wait(600)
                                                info = f.lb_databyte(0).Text
                                                f.OK_Button.PerformClick()
                                            End Sub)
                   Bt_info_output(1).PerformClick()
                   InDialog(Of fo_sensor)(1, 2, Sub(f)
                                                    f.Cb_poll_output.Checked = True
                                                    Ui.Wait(600)
                                                    polled = f.lbl_output_value_2.Text
                                                    f.Cancel_Button.PerformClick()
                                                End Sub)
                   Assert.Equal("4", info)
                   Assert.Equal("4", polled)
                   Assert.False(Forms.fo_main.Timer2.Enabled)
               End Sub)
    End Sub
End Class
