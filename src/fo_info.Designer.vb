<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_info
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_info))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lbl_unit = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lbl_sensor_3 = New System.Windows.Forms.Label()
        Me.lbl_sensor_2 = New System.Windows.Forms.Label()
        Me.lbl_sensor_1 = New System.Windows.Forms.Label()
        Me.bt_reset = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        '
        'OK_Button
        '
        Me.OK_Button.AccessibleDescription = Nothing
        Me.OK_Button.AccessibleName = Nothing
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.BackgroundImage = Nothing
        Me.OK_Button.Font = Nothing
        Me.OK_Button.Name = "OK_Button"
        '
        'Timer1
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.AccessibleDescription = Nothing
        Me.GroupBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.BackgroundImage = Nothing
        Me.GroupBox1.Controls.Add(Me.lbl_unit)
        Me.GroupBox1.Font = Nothing
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lbl_unit
        '
        Me.lbl_unit.AccessibleDescription = Nothing
        Me.lbl_unit.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_unit, "lbl_unit")
        Me.lbl_unit.Font = Nothing
        Me.lbl_unit.Name = "lbl_unit"
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = Nothing
        Me.GroupBox2.AccessibleName = Nothing
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.BackgroundImage = Nothing
        Me.GroupBox2.Controls.Add(Me.lbl_sensor_3)
        Me.GroupBox2.Controls.Add(Me.lbl_sensor_2)
        Me.GroupBox2.Controls.Add(Me.lbl_sensor_1)
        Me.GroupBox2.Controls.Add(Me.bt_reset)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Font = Nothing
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'lbl_sensor_3
        '
        Me.lbl_sensor_3.AccessibleDescription = Nothing
        Me.lbl_sensor_3.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_sensor_3, "lbl_sensor_3")
        Me.lbl_sensor_3.Font = Nothing
        Me.lbl_sensor_3.Name = "lbl_sensor_3"
        '
        'lbl_sensor_2
        '
        Me.lbl_sensor_2.AccessibleDescription = Nothing
        Me.lbl_sensor_2.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_sensor_2, "lbl_sensor_2")
        Me.lbl_sensor_2.Font = Nothing
        Me.lbl_sensor_2.Name = "lbl_sensor_2"
        '
        'lbl_sensor_1
        '
        Me.lbl_sensor_1.AccessibleDescription = Nothing
        Me.lbl_sensor_1.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_sensor_1, "lbl_sensor_1")
        Me.lbl_sensor_1.Font = Nothing
        Me.lbl_sensor_1.Name = "lbl_sensor_1"
        '
        'bt_reset
        '
        Me.bt_reset.AccessibleDescription = Nothing
        Me.bt_reset.AccessibleName = Nothing
        resources.ApplyResources(Me.bt_reset, "bt_reset")
        Me.bt_reset.BackgroundImage = Nothing
        Me.bt_reset.Font = Nothing
        Me.bt_reset.Name = "bt_reset"
        Me.bt_reset.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.AccessibleDescription = Nothing
        Me.PictureBox1.AccessibleName = Nothing
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.BackgroundImage = Nothing
        Me.PictureBox1.Font = Nothing
        Me.PictureBox1.ImageLocation = Nothing
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'fo_info
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fo_info"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents bt_reset As System.Windows.Forms.Button
    Friend WithEvents lbl_sensor_2 As System.Windows.Forms.Label
    Friend WithEvents lbl_sensor_1 As System.Windows.Forms.Label
    Friend WithEvents lbl_sensor_3 As System.Windows.Forms.Label
    Friend WithEvents lbl_unit As System.Windows.Forms.Label
End Class
