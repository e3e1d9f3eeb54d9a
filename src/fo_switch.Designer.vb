<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_switch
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_switch))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Apply_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.pic_2 = New System.Windows.Forms.PictureBox
        Me.pic_3 = New System.Windows.Forms.PictureBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbl_func_switch = New System.Windows.Forms.Label
        Me.Cmb_select_func_switch = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.lbl_unit_2 = New System.Windows.Forms.Label
        Me.lbl_output_value_2 = New System.Windows.Forms.Label
        Me.lbl_unit = New System.Windows.Forms.Label
        Me.lbl_poll = New System.Windows.Forms.Label
        Me.Cb_poll_output = New System.Windows.Forms.CheckBox
        Me.lbl_output_value = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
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
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Font = Nothing
        Me.TabPage1.Name = "TabPage1"
        Me.ToolTip1.SetToolTip(Me.TabPage1, resources.GetString("TabPage1.ToolTip"))
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.PictureBox1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.pic_2)
        Me.GroupBox3.Controls.Add(Me.pic_3)
        Me.GroupBox3.Font = Nothing
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = Nothing
        Me.PictureBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackgroundImage = Nothing
        Me.PictureBox1.Font = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.BackButton
        Me.PictureBox1.ImageLocation = Nothing
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'Label2
        '
        Me.Label2.AccessibleDescription = Nothing
        Me.Label2.AccessibleName = Nothing
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        Me.ToolTip1.SetToolTip(Me.Label2, resources.GetString("Label2.ToolTip"))
        '
        'Label3
        '
        Me.Label3.AccessibleDescription = Nothing
        Me.Label3.AccessibleName = Nothing
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        Me.ToolTip1.SetToolTip(Me.Label3, resources.GetString("Label3.ToolTip"))
        '
        'pic_2
        '
        Me.pic_2.AccessibleDescription = Nothing
        Me.pic_2.AccessibleName = Nothing
        resources.ApplyResources(Me.pic_2, "pic_2")
        Me.pic_2.BackgroundImage = Nothing
        Me.pic_2.Font = Nothing
        Me.pic_2.Image = My.Resources.Resources.Button1
        Me.pic_2.ImageLocation = Nothing
        Me.pic_2.Name = "pic_2"
        Me.pic_2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic_2, resources.GetString("pic_2.ToolTip"))
        '
        'pic_3
        '
        Me.pic_3.AccessibleDescription = Nothing
        Me.pic_3.AccessibleName = Nothing
        resources.ApplyResources(Me.pic_3, "pic_3")
        Me.pic_3.BackgroundImage = Nothing
        Me.pic_3.Font = Nothing
        Me.pic_3.Image = My.Resources.Resources.Button2
        Me.pic_3.ImageLocation = Nothing
        Me.pic_3.Name = "pic_3"
        Me.pic_3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.pic_3, resources.GetString("pic_3.ToolTip"))
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.lbl_func_switch)
        Me.GroupBox4.Controls.Add(Me.Cmb_select_func_switch)
        Me.GroupBox4.Font = Nothing
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        '
        'lbl_func_switch
        '
        Me.lbl_func_switch.AccessibleDescription = Nothing
        Me.lbl_func_switch.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_func_switch, "lbl_func_switch")
        Me.lbl_func_switch.Font = Nothing
        Me.lbl_func_switch.Name = "lbl_func_switch"
        Me.ToolTip1.SetToolTip(Me.lbl_func_switch, resources.GetString("lbl_func_switch.ToolTip"))
        '
        'Cmb_select_func_switch
        '
        Me.Cmb_select_func_switch.AccessibleDescription = Nothing
        Me.Cmb_select_func_switch.AccessibleName = Nothing
        resources.ApplyResources(Me.Cmb_select_func_switch, "Cmb_select_func_switch")
        Me.Cmb_select_func_switch.BackgroundImage = Nothing
        Me.Cmb_select_func_switch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_select_func_switch.Font = Nothing
        Me.Cmb_select_func_switch.FormattingEnabled = True
        Me.Cmb_select_func_switch.Items.AddRange(New Object() {resources.GetString("Cmb_select_func_switch.Items"), resources.GetString("Cmb_select_func_switch.Items1")})
        Me.Cmb_select_func_switch.Name = "Cmb_select_func_switch"
        Me.ToolTip1.SetToolTip(Me.Cmb_select_func_switch, resources.GetString("Cmb_select_func_switch.ToolTip"))
        '
        'GroupBox5
        '
        Me.GroupBox5.AccessibleDescription = Nothing
        Me.GroupBox5.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.BackgroundImage = Nothing
        Me.GroupBox5.Controls.Add(Me.lbl_unit_2)
        Me.GroupBox5.Controls.Add(Me.lbl_output_value_2)
        Me.GroupBox5.Controls.Add(Me.lbl_unit)
        Me.GroupBox5.Controls.Add(Me.lbl_poll)
        Me.GroupBox5.Controls.Add(Me.Cb_poll_output)
        Me.GroupBox5.Controls.Add(Me.lbl_output_value)
        Me.GroupBox5.Font = Nothing
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox5, resources.GetString("GroupBox5.ToolTip"))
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
        'lbl_unit
        '
        Me.lbl_unit.AccessibleDescription = Nothing
        Me.lbl_unit.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_unit, "lbl_unit")
        Me.lbl_unit.Font = Nothing
        Me.lbl_unit.Name = "lbl_unit"
        Me.ToolTip1.SetToolTip(Me.lbl_unit, resources.GetString("lbl_unit.ToolTip"))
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
        'fo_switch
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
        Me.Icon = Nothing
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fo_switch"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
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
    Friend WithEvents Cmb_select_func_switch As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_func_switch As System.Windows.Forms.Label
    Friend WithEvents lbl_output_value As System.Windows.Forms.Label
    Friend WithEvents lbl_poll As System.Windows.Forms.Label
    Friend WithEvents Cb_poll_output As System.Windows.Forms.CheckBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pic_2 As System.Windows.Forms.PictureBox
    Friend WithEvents pic_3 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_unit As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_output_value_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit_2 As System.Windows.Forms.Label
End Class
