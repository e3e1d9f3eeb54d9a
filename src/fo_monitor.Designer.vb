<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_monitor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_monitor))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Cb_read_data_byte = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.lbl_databyte3 = New System.Windows.Forms.Label
        Me.lbl_databyte2 = New System.Windows.Forms.Label
        Me.lbl_databyte1 = New System.Windows.Forms.Label
        Me.lbl_databyte = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AccessibleDescription = Nothing
        Me.TableLayoutPanel1.AccessibleName = Nothing
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.BackgroundImage = Nothing
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Font = Nothing
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.ToolTip1.SetToolTip(Me.TableLayoutPanel1, resources.GetString("TableLayoutPanel1.ToolTip"))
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
        'Timer1
        '
        Me.Timer1.Interval = 200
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
        'Cb_read_data_byte
        '
        Me.Cb_read_data_byte.AccessibleDescription = Nothing
        Me.Cb_read_data_byte.AccessibleName = Nothing
        resources.ApplyResources(Me.Cb_read_data_byte, "Cb_read_data_byte")
        Me.Cb_read_data_byte.BackgroundImage = Nothing
        Me.Cb_read_data_byte.Font = Nothing
        Me.Cb_read_data_byte.Name = "Cb_read_data_byte"
        Me.ToolTip1.SetToolTip(Me.Cb_read_data_byte, resources.GetString("Cb_read_data_byte.ToolTip"))
        Me.Cb_read_data_byte.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.lbl_databyte3)
        Me.GroupBox2.Controls.Add(Me.lbl_databyte2)
        Me.GroupBox2.Controls.Add(Me.lbl_databyte1)
        Me.GroupBox2.Controls.Add(Me.lbl_databyte)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBox2, resources.GetString("GroupBox2.ToolTip"))
        '
        'lbl_databyte3
        '
        Me.lbl_databyte3.AccessibleDescription = Nothing
        Me.lbl_databyte3.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_databyte3, "lbl_databyte3")
        Me.lbl_databyte3.Font = Nothing
        Me.lbl_databyte3.Name = "lbl_databyte3"
        Me.ToolTip1.SetToolTip(Me.lbl_databyte3, resources.GetString("lbl_databyte3.ToolTip"))
        '
        'lbl_databyte2
        '
        Me.lbl_databyte2.AccessibleDescription = Nothing
        Me.lbl_databyte2.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_databyte2, "lbl_databyte2")
        Me.lbl_databyte2.Font = Nothing
        Me.lbl_databyte2.Name = "lbl_databyte2"
        Me.ToolTip1.SetToolTip(Me.lbl_databyte2, resources.GetString("lbl_databyte2.ToolTip"))
        '
        'lbl_databyte1
        '
        Me.lbl_databyte1.AccessibleDescription = Nothing
        Me.lbl_databyte1.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_databyte1, "lbl_databyte1")
        Me.lbl_databyte1.Font = Nothing
        Me.lbl_databyte1.Name = "lbl_databyte1"
        Me.ToolTip1.SetToolTip(Me.lbl_databyte1, resources.GetString("lbl_databyte1.ToolTip"))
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
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = Nothing
        Me.PictureBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackgroundImage = Nothing
        Me.PictureBox1.Font = Nothing
        Me.PictureBox1.Image = My.Resources.Resources.melnerex_logo_2005_Text_sw
        Me.PictureBox1.ImageLocation = Nothing
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBox1, resources.GetString("PictureBox1.ToolTip"))
        '
        'fo_monitor
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Cb_read_data_byte)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fo_monitor"
        Me.ShowInTaskbar = False
        Me.ToolTip1.SetToolTip(Me, resources.GetString("$this.ToolTip"))
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Cb_read_data_byte As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_databyte3 As System.Windows.Forms.Label
    Friend WithEvents lbl_databyte2 As System.Windows.Forms.Label
    Friend WithEvents lbl_databyte1 As System.Windows.Forms.Label
    Friend WithEvents lbl_databyte As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
