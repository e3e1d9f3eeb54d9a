<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_thermostat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_thermostat))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Apply_Button = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Cmb_setpoint_adjustment = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmb_low_level = New System.Windows.Forms.ComboBox()
        Me.Cmb_lowering = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lbl_out2 = New System.Windows.Forms.Label()
        Me.lbl_out1 = New System.Windows.Forms.Label()
        Me.lbl_unit_2 = New System.Windows.Forms.Label()
        Me.lbl_unit = New System.Windows.Forms.Label()
        Me.lbl_output_value_2 = New System.Windows.Forms.Label()
        Me.lbl_poll = New System.Windows.Forms.Label()
        Me.Cb_poll_output = New System.Windows.Forms.CheckBox()
        Me.lbl_output_value = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AccessibleDescription = Nothing
        Me.TableLayoutPanel1.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackgroundImage = Nothing
        Me.TableLayoutPanel1.Controls.Add(Me.Apply_Button, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 2, 0)
        Me.TableLayoutPanel1.Font = Nothing
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.ToolTip"))
        '
        'Apply_Button
        '
        Me.Apply_Button.AccessibleDescription = Nothing
        Me.Apply_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Apply_Button, "Apply_Button")
        Me.Apply_Button.BackgroundImage = Nothing
        Me.Apply_Button.Font = Nothing
        Me.Apply_Button.Name = "Apply_Button"
        Me.ToolTip1.SetToolTip(Me.Apply_Button, resources.GetString("Apply_Button.ToolTip"))
        '
        'OK_Button
        '
        Me.OK_Button.AccessibleDescription = Nothing
        Me.OK_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackgroundImage = Nothing
        Me.OK_Button.Font = Nothing
        Me.OK_Button.Name = "OK_Button"
        Me.ToolTip1.SetToolTip(Me.OK_Button, resources.GetString("OK_Button.ToolTip"))
        '
        'Cancel_Button
        '
        Me.Cancel_Button.AccessibleDescription = Nothing
        Me.Cancel_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.BackgroundImage = Nothing
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = Nothing
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, resources.GetString("Cancel_Button.ToolTip"))
        '
        'TabControl1
        '
        Me.TabControl1.AccessibleDescription = Nothing
        Me.TabControl1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.BackgroundImage = Nothing
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = Nothing
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.ToolTip1.SetToolTip(Me.TabControl1, resources.GetString("TabControl1.ToolTip"))
        '
        'TabPage1
        '
        Me.TabPage1.AccessibleDescription = Nothing
        Me.TabPage1.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackgroundImage = Nothing
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Font = Nothing
        Me.TabPage1.Name = "TabPage1"
        Me.ToolTip1.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.Cmb_setpoint_adjustment)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'Cmb_setpoint_adjustment
        '
        Me.Cmb_setpoint_adjustment.AccessibleDescription = Nothing
        Me.Cmb_setpoint_adjustment.AccessibleName = Nothing
        resources.ApplyResources(Me.Cmb_setpoint_adjustment, "Cmb_setpoint_adjustment")
        Me.Cmb_setpoint_adjustment.BackgroundImage = Nothing
        Me.Cmb_setpoint_adjustment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_setpoint_adjustment.Font = Nothing
        Me.Cmb_setpoint_adjustment.FormattingEnabled = True
        Me.Cmb_setpoint_adjustment.Items.AddRange(New Object() {resources.GetString("Cmb_setpoint_adjustment.Items"), resources.GetString("Cmb_setpoint_adjustment.Items1"), resources.GetString("Cmb_setpoint_adjustment.Items2")})
        Me.Cmb_setpoint_adjustment.Name = "Cmb_setpoint_adjustment"
        Me.ToolTip1.SetToolTip(Me.Cmb_setpoint_adjustment, resources.GetString("Cmb_setpoint_adjustment.ToolTip"))
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = Nothing
        Me.GroupBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackgroundImage = Nothing
        Me.GroupBox5.Controls.Add(Me.cmb_low_level)
        Me.GroupBox5.Controls.Add(Me.Cmb_lowering)
        Me.GroupBox5.Font = Nothing
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox5, resources.GetString("GroupBox5.ToolTip"))
        '
        'cmb_low_level
        '
        Me.cmb_low_level.AccessibleDescription = Nothing
        Me.cmb_low_level.AccessibleName = Nothing
        resources.ApplyResources(Me.cmb_low_level, "cmb_low_level")
        Me.cmb_low_level.BackgroundImage = Nothing
        Me.cmb_low_level.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_low_level.Font = Nothing
        Me.cmb_low_level.FormattingEnabled = True
        Me.cmb_low_level.Items.AddRange(New Object() {resources.GetString("cmb_low_level.Items"), resources.GetString("cmb_low_level.Items1")})
        Me.cmb_low_level.Name = "cmb_low_level"
        Me.ToolTip1.SetToolTip(Me.cmb_low_level, resources.GetString("cmb_low_level.ToolTip"))
        '
        'Cmb_lowering
        '
        Me.Cmb_lowering.AccessibleDescription = Nothing
        Me.Cmb_lowering.AccessibleName = Nothing
        resources.ApplyResources(Me.Cmb_lowering, "Cmb_lowering")
        Me.Cmb_lowering.BackgroundImage = Nothing
        Me.Cmb_lowering.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_lowering.Font = Nothing
        Me.Cmb_lowering.FormattingEnabled = True
        Me.Cmb_lowering.Items.AddRange(New Object() {resources.GetString("Cmb_lowering.Items"), resources.GetString("Cmb_lowering.Items1"), resources.GetString("Cmb_lowering.Items2"), resources.GetString("Cmb_lowering.Items3"), resources.GetString("Cmb_lowering.Items4"), resources.GetString("Cmb_lowering.Items5"), resources.GetString("Cmb_lowering.Items6"), resources.GetString("Cmb_lowering.Items7")})
        Me.Cmb_lowering.Name = "Cmb_lowering"
        Me.ToolTip1.SetToolTip(Me.Cmb_lowering, resources.GetString("Cmb_lowering.ToolTip"))
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.lbl_out2)
        Me.GroupBox4.Controls.Add(Me.lbl_out1)
        Me.GroupBox4.Controls.Add(Me.lbl_unit_2)
        Me.GroupBox4.Controls.Add(Me.lbl_unit)
        Me.GroupBox4.Controls.Add(Me.lbl_output_value_2)
        Me.GroupBox4.Controls.Add(Me.lbl_poll)
        Me.GroupBox4.Controls.Add(Me.Cb_poll_output)
        Me.GroupBox4.Controls.Add(Me.lbl_output_value)
        Me.GroupBox4.Font = Nothing
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        '
        'lbl_out2
        '
        Me.lbl_out2.AccessibleDescription = Nothing
        Me.lbl_out2.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_out2, "lbl_out2")
        Me.lbl_out2.Font = Nothing
        Me.lbl_out2.Name = "lbl_out2"
        Me.ToolTip1.SetToolTip(Me.lbl_out2, resources.GetString("lbl_out2.ToolTip"))
        '
        'lbl_out1
        '
        Me.lbl_out1.AccessibleDescription = Nothing
        Me.lbl_out1.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_out1, "lbl_out1")
        Me.lbl_out1.Font = Nothing
        Me.lbl_out1.Name = "lbl_out1"
        Me.ToolTip1.SetToolTip(Me.lbl_out1, resources.GetString("lbl_out1.ToolTip"))
        '
        'lbl_unit_2
        '
        Me.lbl_unit_2.AccessibleDescription = Nothing
        Me.lbl_unit_2.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_unit_2, "lbl_unit_2")
        Me.lbl_unit_2.Font = Nothing
        Me.lbl_unit_2.Name = "lbl_unit_2"
        Me.ToolTip1.SetToolTip(Me.lbl_unit_2, resources.GetString("lbl_unit_2.ToolTip"))
        '
        'lbl_unit
        '
        Me.lbl_unit.AccessibleDescription = Nothing
        Me.lbl_unit.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_unit, "lbl_unit")
        Me.lbl_unit.Font = Nothing
        Me.lbl_unit.Name = "lbl_unit"
        Me.ToolTip1.SetToolTip(Me.lbl_unit, resources.GetString("lbl_unit.ToolTip"))
        '
        'lbl_output_value_2
        '
        Me.lbl_output_value_2.AccessibleDescription = Nothing
        Me.lbl_output_value_2.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_output_value_2, "lbl_output_value_2")
        Me.lbl_output_value_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_output_value_2.Font = Nothing
        Me.lbl_output_value_2.Name = "lbl_output_value_2"
        Me.ToolTip1.SetToolTip(Me.lbl_output_value_2, resources.GetString("lbl_output_value_2.ToolTip"))
        '
        'lbl_poll
        '
        Me.lbl_poll.AccessibleDescription = Nothing
        Me.lbl_poll.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_poll, "lbl_poll")
        Me.lbl_poll.Font = Nothing
        Me.lbl_poll.Name = "lbl_poll"
        Me.ToolTip1.SetToolTip(Me.lbl_poll, resources.GetString("lbl_poll.ToolTip"))
        '
        'Cb_poll_output
        '
        Me.Cb_poll_output.AccessibleDescription = Nothing
        Me.Cb_poll_output.AccessibleName = Nothing
        resources.ApplyResources(Me.Cb_poll_output, "Cb_poll_output")
        Me.Cb_poll_output.BackgroundImage = Nothing
        Me.Cb_poll_output.Font = Nothing
        Me.Cb_poll_output.Name = "Cb_poll_output"
        Me.ToolTip1.SetToolTip(Me.Cb_poll_output, resources.GetString("Cb_poll_output.ToolTip"))
        Me.Cb_poll_output.UseVisualStyleBackColor = True
        '
        'lbl_output_value
        '
        Me.lbl_output_value.AccessibleDescription = Nothing
        Me.lbl_output_value.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_output_value, "lbl_output_value")
        Me.lbl_output_value.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lbl_output_value.Font = Nothing
        Me.lbl_output_value.Name = "lbl_output_value"
        Me.ToolTip1.SetToolTip(Me.lbl_output_value, resources.GetString("lbl_output_value.ToolTip"))
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Font = Nothing
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'Label4
        '
        Me.Label4.AccessibleDescription = Nothing
        Me.Label4.AccessibleName = Nothing
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        Me.ToolTip1.SetToolTip(Me.Label4, resources.GetString("Label4.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'TabPage2
        '
        Me.TabPage2.AccessibleDescription = Nothing
        Me.TabPage2.AccessibleName = Nothing
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackgroundImage = Nothing
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Font = Nothing
        Me.TabPage2.Name = "TabPage2"
        Me.ToolTip1.SetToolTip(Me.TabPage2, resources.GetString("TabPage2.ToolTip"))
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'Timer1
        '
        Me.Timer1.Interval = 250
        '
        'fo_thermostat
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fo_thermostat"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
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
    Friend WithEvents Cmb_setpoint_adjustment As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_lowering As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_low_level As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_out2 As System.Windows.Forms.Label
    Friend WithEvents lbl_out1 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit As System.Windows.Forms.Label
End Class
