<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fo_about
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fo_about))
        Me.lbl_Dornevia = New System.Windows.Forms.Label
        Me.lbl_Dornevia_Anschrift = New System.Windows.Forms.Label
        Me.lbltxtHyperlink = New System.Windows.Forms.Label
        Me.lbltxtEmail = New System.Windows.Forms.Label
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lbl_Software_Hinweis = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblHyperlink = New System.Windows.Forms.LinkLabel
        Me.lblemail = New System.Windows.Forms.LinkLabel
        Me.lblVersion1 = New System.Windows.Forms.Label
        Me.lblversion2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lbl_Dornevia
        '
        Me.lbl_Dornevia.AccessibleDescription = Nothing
        Me.lbl_Dornevia.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_Dornevia, "lbl_Dornevia")
        Me.lbl_Dornevia.Name = "lbl_Dornevia"
        '
        'lbl_Dornevia_Anschrift
        '
        Me.lbl_Dornevia_Anschrift.AccessibleDescription = Nothing
        Me.lbl_Dornevia_Anschrift.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_Dornevia_Anschrift, "lbl_Dornevia_Anschrift")
        Me.lbl_Dornevia_Anschrift.Font = Nothing
        Me.lbl_Dornevia_Anschrift.Name = "lbl_Dornevia_Anschrift"
        '
        'lbltxtHyperlink
        '
        Me.lbltxtHyperlink.AccessibleDescription = Nothing
        Me.lbltxtHyperlink.AccessibleName = Nothing
        resources.ApplyResources(Me.lbltxtHyperlink, "lbltxtHyperlink")
        Me.lbltxtHyperlink.Font = Nothing
        Me.lbltxtHyperlink.Name = "lbltxtHyperlink"
        '
        'lbltxtEmail
        '
        Me.lbltxtEmail.AccessibleDescription = Nothing
        Me.lbltxtEmail.AccessibleName = Nothing
        resources.ApplyResources(Me.lbltxtEmail, "lbltxtEmail")
        Me.lbltxtEmail.Font = Nothing
        Me.lbltxtEmail.Name = "lbltxtEmail"
        '
        'lblCopyright
        '
        Me.lblCopyright.AccessibleDescription = Nothing
        Me.lblCopyright.AccessibleName = Nothing
        resources.ApplyResources(Me.lblCopyright, "lblCopyright")
        Me.lblCopyright.Font = Nothing
        Me.lblCopyright.Name = "lblCopyright"
        '
        'lbl_Software_Hinweis
        '
        Me.lbl_Software_Hinweis.AccessibleDescription = Nothing
        Me.lbl_Software_Hinweis.AccessibleName = Nothing
        resources.ApplyResources(Me.lbl_Software_Hinweis, "lbl_Software_Hinweis")
        Me.lbl_Software_Hinweis.Font = Nothing
        Me.lbl_Software_Hinweis.Name = "lbl_Software_Hinweis"
        '
        'lblVersion
        '
        Me.lblVersion.AccessibleDescription = Nothing
        Me.lblVersion.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVersion, "lblVersion")
        Me.lblVersion.Font = Nothing
        Me.lblVersion.Name = "lblVersion"
        '
        'lblHyperlink
        '
        Me.lblHyperlink.AccessibleDescription = Nothing
        Me.lblHyperlink.AccessibleName = Nothing
        resources.ApplyResources(Me.lblHyperlink, "lblHyperlink")
        Me.lblHyperlink.Font = Nothing
        Me.lblHyperlink.Name = "lblHyperlink"
        Me.lblHyperlink.TabStop = True
        '
        'lblemail
        '
        Me.lblemail.AccessibleDescription = Nothing
        Me.lblemail.AccessibleName = Nothing
        resources.ApplyResources(Me.lblemail, "lblemail")
        Me.lblemail.Font = Nothing
        Me.lblemail.Name = "lblemail"
        Me.lblemail.TabStop = True
        '
        'lblVersion1
        '
        Me.lblVersion1.AccessibleDescription = Nothing
        Me.lblVersion1.AccessibleName = Nothing
        resources.ApplyResources(Me.lblVersion1, "lblVersion1")
        Me.lblVersion1.Font = Nothing
        Me.lblVersion1.Name = "lblVersion1"
        '
        'lblversion2
        '
        Me.lblversion2.AccessibleDescription = Nothing
        Me.lblversion2.AccessibleName = Nothing
        resources.ApplyResources(Me.lblversion2, "lblversion2")
        Me.lblversion2.Font = Nothing
        Me.lblversion2.Name = "lblversion2"
        '
        'fo_about
        '
        Me.AccessibleDescription = Nothing
        Me.AccessibleName = Nothing
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Nothing
        Me.Controls.Add(Me.lblversion2)
        Me.Controls.Add(Me.lblVersion1)
        Me.Controls.Add(Me.lblemail)
        Me.Controls.Add(Me.lblHyperlink)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.lbl_Software_Hinweis)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lbltxtEmail)
        Me.Controls.Add(Me.lbltxtHyperlink)
        Me.Controls.Add(Me.lbl_Dornevia_Anschrift)
        Me.Controls.Add(Me.lbl_Dornevia)
        Me.Font = Nothing
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "fo_about"
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Dornevia As System.Windows.Forms.Label
    Friend WithEvents lbl_Dornevia_Anschrift As System.Windows.Forms.Label
    Friend WithEvents lbltxtHyperlink As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lbl_Software_Hinweis As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblHyperlink As System.Windows.Forms.LinkLabel
    Friend WithEvents lbltxtEmail As System.Windows.Forms.Label
    Friend WithEvents lblemail As System.Windows.Forms.LinkLabel
    Friend WithEvents lblVersion1 As System.Windows.Forms.Label
    Friend WithEvents lblversion2 As System.Windows.Forms.Label

End Class
