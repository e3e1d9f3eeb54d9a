<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_sensor
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_sensor))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Apply_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_output_value_2 = New System.Windows.Forms.Label()
        Me.lbl_output_value = New System.Windows.Forms.Label()
        Me.lbl_unit1 = New System.Windows.Forms.Label()
        Me.Cb_poll_output = New System.Windows.Forms.CheckBox()
        Me.lbl_unit = New System.Windows.Forms.Label()
        Me.lbl_poll = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmb_data_byte = New System.Windows.Forms.ComboBox()
        Me.cmb_individuell = New System.Windows.Forms.ComboBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Apply_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Apply_Button
        '
        resources.ApplyResources(Me.Apply_Button, "Apply_Button")
        Me.Apply_Button.Name = "Apply_Button"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbl_output_value_2)
        Me.GroupBox4.Controls.Add(Me.lbl_output_value)
        Me.GroupBox4.Controls.Add(Me.lbl_unit1)
        Me.GroupBox4.Controls.Add(Me.Cb_poll_output)
        Me.GroupBox4.Controls.Add(Me.lbl_unit)
        Me.GroupBox4.Controls.Add(Me.lbl_poll)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'lbl_output_value_2
        '
        Me.lbl_output_value_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lbl_output_value_2, "lbl_output_value_2")
        Me.lbl_output_value_2.Name = "lbl_output_value_2"
        '
        'lbl_output_value
        '
        Me.lbl_output_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.lbl_output_value, "lbl_output_value")
        Me.lbl_output_value.Name = "lbl_output_value"
        '
        'lbl_unit1
        '
        resources.ApplyResources(Me.lbl_unit1, "lbl_unit1")
        Me.lbl_unit1.Name = "lbl_unit1"
        '
        'Cb_poll_output
        '
        resources.ApplyResources(Me.Cb_poll_output, "Cb_poll_output")
        Me.Cb_poll_output.Name = "Cb_poll_output"
        Me.Cb_poll_output.UseVisualStyleBackColor = True
        '
        'lbl_unit
        '
        resources.ApplyResources(Me.lbl_unit, "lbl_unit")
        Me.lbl_unit.Name = "lbl_unit"
        '
        'lbl_poll
        '
        resources.ApplyResources(Me.lbl_poll, "lbl_poll")
        Me.lbl_poll.Name = "lbl_poll"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmb_data_byte)
        Me.GroupBox3.Controls.Add(Me.cmb_individuell)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'cmb_data_byte
        '
        Me.cmb_data_byte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_data_byte.FormattingEnabled = True
        Me.cmb_data_byte.Items.AddRange(New Object() {resources.GetString("cmb_data_byte.Items"), resources.GetString("cmb_data_byte.Items1"), resources.GetString("cmb_data_byte.Items2"), resources.GetString("cmb_data_byte.Items3")})
        resources.ApplyResources(Me.cmb_data_byte, "cmb_data_byte")
        Me.cmb_data_byte.Name = "cmb_data_byte"
        '
        'cmb_individuell
        '
        Me.cmb_individuell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_individuell.FormattingEnabled = True
        Me.cmb_individuell.Items.AddRange(New Object() {resources.GetString("cmb_individuell.Items"), resources.GetString("cmb_individuell.Items1")})
        resources.ApplyResources(Me.cmb_individuell, "cmb_individuell")
        Me.cmb_individuell.Name = "cmb_individuell"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'fo_sensor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fo_sensor"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Apply_Button As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lbl_poll As System.Windows.Forms.Label
    Friend WithEvents Cb_poll_output As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_output_value As System.Windows.Forms.Label
    Friend WithEvents lbl_output_value_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit1 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_data_byte As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_individuell As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
End Class
