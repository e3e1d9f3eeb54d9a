''' <summary>
''' An about box that shows the first 24 characters of FT_EEPROM_Description and the software
''' version read from the registry, and opens a web address or mail address through fo_main.f_open
''' when its link labels are clicked.
''' </summary>
Public Class fo_about

    Private Sub fo_about_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim Arr_Inst_INF As Object
        ' GetValue yields vbNullString when the key exists but has no "Version" value, so the
        ' label then shows only the description and " SV ".
        Arr_Inst_INF = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Dornevia Sensortechnik GmbH\SRC-ADO", "Version", vbNullString)

        lblversion2.Text = Microsoft.VisualBasic.Left(FT_EEPROM_Description, 24) & " SV " + Arr_Inst_INF
    End Sub

    Private Sub lblHyperlink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblHyperlink.LinkClicked
        fo_main.f_open("http://www.dornevia.example")
    End Sub

    Private Sub lblemail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblemail.LinkClicked

        fo_main.f_open("mailto:email@dornevia.example")
    End Sub

End Class
