Option Strict On
Public Class fo_type

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Only the rb_type2 choice assigns a description; any other choice closes the dialog
        ' without setting it.
        If rb_type2.Checked Then
            g_mo_FTDI.FT_EEPROM_Description = "SRC_ADO 4AO 4DO HV3.1 T2"
        End If
        Me.Close()

    End Sub
End Class
