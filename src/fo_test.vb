''' <summary>
''' A test form that builds its controls at load time and sends commands to a USB device when they
''' are clicked. Four analog output columns go in GroupBox1, each with a label, a 0–10 numeric box
''' in 0.1 steps and a set button; four relay columns go in GroupBox2, each with a label and on/off
''' buttons. Every generated control stores its column index as text in Name, and each handler
''' converts Name back to an integer to select the array slot and the channel digit. Each handler
''' writes a command string into g_mo_var.ui_buffer_usb_tx and only then calls fo_main.f_USB_TX,
''' which sends whatever the buffer holds.
''' </summary>
Public Class fo_test
    ''' <summary>
    ''' Declared with upper bound 4, so each button and numeric array has slots 0–4; the loops fill
    ''' only 0–3.
    ''' </summary>
    Friend Bt_set_analog(4) As System.Windows.Forms.Button
    Friend Bt_set_relais_on(4) As System.Windows.Forms.Button
    Friend Bt_set_relais_off(4) As System.Windows.Forms.Button
    ''' <summary>
    ''' Slots 0–3 hold the analog labels and slots 4–7 the relay labels; slot 8 is left empty.
    ''' </summary>
    Friend Lbl_output(8) As System.Windows.Forms.Label
    Friend NUUPDO_analog(4) As System.Windows.Forms.NumericUpDown
    Public help As Integer

    Private Sub fo_test_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error while the controls are being built is skipped, so one failing assignment does
        ' not stop the rest of the form from loading.
        On Error Resume Next
        Me.CenterToScreen()
        Call f_language(3)

        For i As Integer = 0 To 3   'init analog outputs
            'output analog Labels
            Lbl_output(i) = New System.Windows.Forms.Label
            Lbl_output(i).Name = i.ToString
            Lbl_output(i).Text = "AO" & (i + 1).ToString
            Lbl_output(i).Location = New Point(i * 70 + 10, 30)
            Lbl_output(i).Size = New Size(60, 20)
            Me.GroupBox1.Controls.Add(Lbl_output(i))

            'Numeric Border analog
            NUUPDO_analog(i) = New System.Windows.Forms.NumericUpDown
            NUUPDO_analog(i).Name = i.ToString
            NUUPDO_analog(i).Location = New Point(i * 70 + 10, 50)
            NUUPDO_analog(i).Size = New Size(60, 20)
            NUUPDO_analog(i).RightToLeft = Windows.Forms.RightToLeft.Inherit
            NUUPDO_analog(i).Minimum = 0
            NUUPDO_analog(i).BackColor = Color.White
            NUUPDO_analog(i).Maximum = 10
            NUUPDO_analog(i).Increment = 0.1
            NUUPDO_analog(i).DecimalPlaces = 1
            AddHandler NUUPDO_analog(i).Validating, AddressOf GroupBox1NUUPDO_analog_Validating
            Me.GroupBox1.Controls.Add(NUUPDO_analog(i))

            Bt_set_analog(i) = New System.Windows.Forms.Button
            Bt_set_analog(i).Name = i.ToString
            ' Button captions come from g_mo_var.str_test: entries 0–3 label the analog set
            ' buttons, 4–7 the relay on buttons and 8–11 the relay off buttons.
            Bt_set_analog(i).Text = g_mo_var.str_test(i)
            Bt_set_analog(i).Location = New Point(i * 70 + 10, 75)
            Bt_set_analog(i).Size = New Size(60, 30)
            AddHandler Bt_set_analog(i).Click, AddressOf GroupBox1Bt_set_analog_Click
            Me.GroupBox1.Controls.Add(Bt_set_analog(i))

        Next i
        For i As Integer = 0 To 3   'init relais
            'Labels
            Lbl_output(i + 4) = New System.Windows.Forms.Label
            Lbl_output(i + 4).Name = (i + 4).ToString
            Lbl_output(i + 4).Text = "DO" & (i + 1).ToString
            Lbl_output(i + 4).Location = New Point(i * 70 + 10, 30)
            Lbl_output(i + 4).Size = New Size(60, 20)
            Me.GroupBox2.Controls.Add(Lbl_output(i + 4))
            'Bt
            Bt_set_relais_on(i) = New System.Windows.Forms.Button
            ' The relay buttons reuse names "0"–"3" inside GroupBox2, so on and off handlers
            ' receive the same index for one column.
            Bt_set_relais_on(i).Name = i.ToString
            Bt_set_relais_on(i).Text = g_mo_var.str_test(i + 4)
            Bt_set_relais_on(i).Location = New Point(i * 70 + 10, 50)
            Bt_set_relais_on(i).Size = New Size(50, 20)
            AddHandler Bt_set_relais_on(i).Click, AddressOf GroupBox2Bt_set_relais_on
            Me.GroupBox2.Controls.Add(Bt_set_relais_on(i))

            'Bt
            Bt_set_relais_off(i) = New System.Windows.Forms.Button
            Bt_set_relais_off(i).Name = i.ToString
            Bt_set_relais_off(i).Text = g_mo_var.str_test(i + 8)
            Bt_set_relais_off(i).Location = New Point(i * 70 + 10, 75)
            Bt_set_relais_off(i).Size = New Size(50, 20)
            AddHandler Bt_set_relais_off(i).Click, AddressOf GroupBox2Bt_set_relais_off
            Me.GroupBox2.Controls.Add(Bt_set_relais_off(i))

        Next i

        help = 1
        If g_mo_var.DeviceCount > 0 Then
            ' Checked only when a device is present: if the 13th character of the EEPROM
            ' description is "2", relay columns 3 and 4 (indices 2 and 3) are hidden, while their
            ' labels stay visible.
            If Mid(g_mo_FTDI.FT_EEPROM_Description, 13, 1) = "2" Then       'display onmy 2 relais for one input
                For i As Integer = 2 To 3
                    Bt_set_relais_on(i).Visible = False
                    Bt_set_relais_off(i).Visible = False
                Next i
            End If
        End If


    End Sub

    Private Sub GroupBox1NUUPDO_analog_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim ni_index As Integer

        With CType(sender, System.Windows.Forms.NumericUpDown)
            ni_index = .Name
        End With
        ' Placed after the index is read, so error suppression covers only the clamping below.
        On Error Resume Next

        With NUUPDO_analog(ni_index)
            If .Value > .Maximum Then .Value = .Maximum
            If .Value < .Minimum Then .Value = .Minimum
            ' Rewriting Text makes the displayed text match the clamped Value.
            .Text = CType(.Value, String)
        End With
    End Sub
    Private Sub GroupBox1Bt_set_analog_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ni_index As Integer
        With CType(sender, System.Windows.Forms.Button)
            ni_index = .Name
        End With

        ' Scaling by 25.5 maps 0–10 onto 0–255, and values below 16 get a leading "0" so the hex
        ' field is always two digits. Example: 0.6 gives 15.3, Hex$ gives "F", sent as "0F"; 4.0
        ' gives 102, sent as "66". The channel digit is index*2+1, so columns 1–4 send "0201",
        ' "0203", "0205", "0207".
        If NUUPDO_analog(ni_index).Value * 25.5 < &H10 Then
            g_mo_var.ui_buffer_usb_tx = "A604" & g_mo_var.TEST_OUTPUT & "020" & (ni_index * 2 + 1).ToString & "0" & Hex$(NUUPDO_analog(ni_index).Value * 25.5)
        Else
            g_mo_var.ui_buffer_usb_tx = "A604" & g_mo_var.TEST_OUTPUT & "020" & (ni_index * 2 + 1).ToString & Hex$(NUUPDO_analog(ni_index).Value * 25.5)
        End If
        Call fo_main.f_USB_TX()
    End Sub
    Private Sub GroupBox2Bt_set_relais_on(ByVal sender As Object, ByVal e As System.EventArgs)
        'help command
        Dim ni_index As Integer
        With CType(sender, System.Windows.Forms.Button)
            ni_index = .Name
        End With
        ' The relay command carries the column index after "010" and ends in "00" for the on
        ' button.
        g_mo_var.ui_buffer_usb_tx = "A604" & g_mo_var.TEST_OUTPUT & "010" & ni_index.ToString & "00"
        Call fo_main.f_USB_TX()
    End Sub
    Private Sub GroupBox2Bt_set_relais_off(ByVal sender As Object, ByVal e As System.EventArgs)
        'help command
        Dim ni_index As Integer
        With CType(sender, System.Windows.Forms.Button)
            ni_index = .Name
        End With
        ' Same as the on command except that it ends in "01".
        g_mo_var.ui_buffer_usb_tx = "A604" & g_mo_var.TEST_OUTPUT & "010" & ni_index.ToString & "01"
        Call fo_main.f_USB_TX()
    End Sub
    Private Sub bt_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_cancel.Click
        'help command
        g_mo_var.ui_buffer_usb_tx = "A601" & g_mo_var.NOTHING_TO_DO
        Call fo_main.f_USB_TX()
        Me.Close()
    End Sub
End Class
