Partial Class About
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents LabelProduct As System.Windows.Forms.Label
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
    Friend WithEvents LinkLabelMail As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabelHomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents ButtonOK As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.LabelProduct = New System.Windows.Forms.Label
        Me.LabelVersion = New System.Windows.Forms.Label
        Me.LabelCopyright = New System.Windows.Forms.Label
        Me.LinkLabelMail = New System.Windows.Forms.LinkLabel
        Me.LinkLabelHomepage = New System.Windows.Forms.LinkLabel
        Me.ButtonOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'LabelProduct
        '
        Me.LabelProduct.Location = New System.Drawing.Point(12, 12)
        Me.LabelProduct.Name = "LabelProduct"
        Me.LabelProduct.Size = New System.Drawing.Size(320, 16)
        Me.LabelProduct.TabIndex = 0
        Me.LabelProduct.Text = "Lyrics Finder"
        '
        'LabelVersion
        '
        Me.LabelVersion.Location = New System.Drawing.Point(12, 34)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(320, 16)
        Me.LabelVersion.TabIndex = 1
        '
        'LabelCopyright
        '
        Me.LabelCopyright.Location = New System.Drawing.Point(12, 56)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.Size = New System.Drawing.Size(320, 16)
        Me.LabelCopyright.TabIndex = 2
        '
        'LinkLabelMail
        '
        Me.LinkLabelMail.Location = New System.Drawing.Point(12, 78)
        Me.LinkLabelMail.Name = "LinkLabelMail"
        Me.LinkLabelMail.Size = New System.Drawing.Size(320, 16)
        Me.LinkLabelMail.TabIndex = 3
        Me.LinkLabelMail.TabStop = True
        '
        'LinkLabelHomepage
        '
        Me.LinkLabelHomepage.Location = New System.Drawing.Point(12, 100)
        Me.LinkLabelHomepage.Name = "LinkLabelHomepage"
        Me.LinkLabelHomepage.Size = New System.Drawing.Size(320, 16)
        Me.LinkLabelHomepage.TabIndex = 4
        Me.LinkLabelHomepage.TabStop = True
        '
        'ButtonOK
        '
        Me.ButtonOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOK.Location = New System.Drawing.Point(257, 128)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOK.TabIndex = 5
        Me.ButtonOK.Text = "OK"
        '
        'About
        '
        Me.AcceptButton = Me.ButtonOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(344, 163)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.LinkLabelHomepage)
        Me.Controls.Add(Me.LinkLabelMail)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelProduct)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "About"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About Lyrics Finder"
        Me.ResumeLayout(False)

    End Sub

End Class
