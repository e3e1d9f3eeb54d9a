<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_type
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_type))
        Me.rb_type1 = New System.Windows.Forms.RadioButton()
        Me.rb_type2 = New System.Windows.Forms.RadioButton()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'rb_type1
        '
        Me.rb_type1.AutoSize = True
        Me.rb_type1.Location = New System.Drawing.Point(46, 65)
        Me.rb_type1.Name = "rb_type1"
        Me.rb_type1.Size = New System.Drawing.Size(106, 17)
        Me.rb_type1.TabIndex = 0
        Me.rb_type1.TabStop = True
        Me.rb_type1.Text = "SRC-ADO Type1"
        Me.rb_type1.UseVisualStyleBackColor = True
        '
        'rb_type2
        '
        Me.rb_type2.AutoSize = True
        Me.rb_type2.Location = New System.Drawing.Point(46, 88)
        Me.rb_type2.Name = "rb_type2"
        Me.rb_type2.Size = New System.Drawing.Size(106, 17)
        Me.rb_type2.TabIndex = 1
        Me.rb_type2.TabStop = True
        Me.rb_type2.Text = "SRC-ADO Type2"
        Me.rb_type2.UseVisualStyleBackColor = True
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.OK_Button.Location = New System.Drawing.Point(120, 120)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(75, 23)
        Me.OK_Button.TabIndex = 2
        Me.OK_Button.Text = "OK"
        '
        'fo_type
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(322, 177)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.rb_type2)
        Me.Controls.Add(Me.rb_type1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fo_type"
        Me.Text = "SRC-ADO"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rb_type1 As System.Windows.Forms.RadioButton
    Friend WithEvents rb_type2 As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button
End Class
