''' <summary>
''' About box: product name, version and copyright, with the support mail and the homepage as
''' links. It is scaled by the View factor f that Form1 passes.
''' </summary>
Public Class About

    Public Sub New(ByVal version As String, ByVal copyright As String, ByVal mail As String, ByVal hp As String, ByVal f As Single)
        MyBase.New()
        InitializeComponent()

        LabelVersion.Text = "Version " & version
        LabelCopyright.Text = copyright
        ' The mail link shows the address without its "mailto:" scheme.
        LinkLabelMail.Text = mail.Replace("mailto:", "")
        LinkLabelMail.Tag = mail
        LinkLabelHomepage.Text = hp
        LinkLabelHomepage.Tag = hp

        ' Scaled as Form1's mainScale and ScaleUI scale the main window: size and fonts by f.
        Me.Scale(New SizeF(f, f))
        Me.Font = New Font(Me.Font.Name, f * Me.Font.Size, Me.Font.Style)
    End Sub

    Private Sub LinkLabel_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LinkLabelMail.LinkClicked, LinkLabelHomepage.LinkClicked
        System.Diagnostics.Process.Start(CStr(CType(sender, LinkLabel).Tag))
    End Sub

End Class
