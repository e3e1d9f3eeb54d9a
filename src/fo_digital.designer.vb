<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_digital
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_digital))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Apply_Button = New System.Windows.Forms.Button
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.invertrelay = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_output_value = New System.Windows.Forms.Label
        Me.Cb_poll_output = New System.Windows.Forms.CheckBox
        Me.lbl_poll = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbl_databyte = New System.Windows.Forms.Label
        Me.cmb_data_byte = New System.Windows.Forms.ComboBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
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
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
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
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox1, resources.GetString("GroupBox1.ToolTip"))
        '
        'GroupBox3
        '
        Me.GroupBox3.AccessibleDescription = Nothing
        Me.GroupBox3.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.BackgroundImage = Nothing
        Me.GroupBox3.Controls.Add(Me.invertrelay)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.lbl_output_value)
        Me.GroupBox3.Controls.Add(Me.Cb_poll_output)
        Me.GroupBox3.Controls.Add(Me.lbl_poll)
        Me.GroupBox3.Font = Nothing
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox3, resources.GetString("GroupBox3.ToolTip"))
        '
        'invertrelay
        '
        Me.invertrelay.AccessibleDescription = Nothing
        Me.invertrelay.AccessibleName = Nothing
        resources.ApplyResources(Me.invertrelay, "invertrelay")
        Me.invertrelay.BackgroundImage = Nothing
        Me.invertrelay.Font = Nothing
        Me.invertrelay.Name = "invertrelay"
        Me.ToolTip1.SetToolTip(Me.invertrelay, resources.GetString("invertrelay.ToolTip"))
        Me.invertrelay.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AccessibleDescription = Nothing
        Me.Label1.AccessibleName = Nothing
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = Nothing
        Me.Label1.Name = "Label1"
        Me.ToolTip1.SetToolTip(Me.Label1, resources.GetString("Label1.ToolTip"))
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
        'lbl_poll
        '
        Me.lbl_poll.AccessibleDescription = Nothing
        Me.lbl_poll.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_poll, "lbl_poll")
        Me.lbl_poll.Font = Nothing
        Me.lbl_poll.Name = "lbl_poll"
        Me.ToolTip1.SetToolTip(Me.lbl_poll, resources.GetString("lbl_poll.ToolTip"))
        '
        'GroupBox4
        '
        Me.GroupBox4.AccessibleDescription = Nothing
        Me.GroupBox4.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.BackgroundImage = Nothing
        Me.GroupBox4.Controls.Add(Me.lbl_databyte)
        Me.GroupBox4.Controls.Add(Me.cmb_data_byte)
        Me.GroupBox4.Font = Nothing
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox4, resources.GetString("GroupBox4.ToolTip"))
        '
        'lbl_databyte
        '
        Me.lbl_databyte.AccessibleDescription = Nothing
        Me.lbl_databyte.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_databyte, "lbl_databyte")
        Me.lbl_databyte.Font = Nothing
        Me.lbl_databyte.Name = "lbl_databyte"
        Me.ToolTip1.SetToolTip(Me.lbl_databyte, resources.GetString("lbl_databyte.ToolTip"))
        '
        'cmb_data_byte
        '
        Me.cmb_data_byte.AccessibleDescription = Nothing
        Me.cmb_data_byte.AccessibleName = Nothing
        resources.ApplyResources(Me.cmb_data_byte, "cmb_data_byte")
        Me.cmb_data_byte.BackgroundImage = Nothing
        Me.cmb_data_byte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_data_byte.Font = Nothing
        Me.cmb_data_byte.FormattingEnabled = True
        Me.cmb_data_byte.Items.AddRange(New Object() {resources.GetString("cmb_data_byte.Items"), resources.GetString("cmb_data_byte.Items1"), resources.GetString("cmb_data_byte.Items2"), resources.GetString("cmb_data_byte.Items3")})
        Me.cmb_data_byte.Name = "cmb_data_byte"
        Me.ToolTip1.SetToolTip(Me.cmb_data_byte, resources.GetString("cmb_data_byte.ToolTip"))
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
        'fo_digital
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
        Me.Name = "fo_digital"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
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
    Friend WithEvents lbl_poll As System.Windows.Forms.Label
    Friend WithEvents Cb_poll_output As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_output_value As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents cmb_data_byte As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_databyte As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents invertrelay As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
