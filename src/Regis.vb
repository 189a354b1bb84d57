''' <summary>
''' Registration box, scaled by the View factor f that Form1 passes.
''' </summary>
Public Class Regis

    Public Sub New(ByVal f As Single)
        MyBase.New()
        InitializeComponent()

        ' Scaled as Form1's mainScale and ScaleUI scale the main window: size and fonts by f.
        Me.Scale(New SizeF(f, f))
        Me.Font = New Font(Me.Font.Name, f * Me.Font.Size, Me.Font.Style)
    End Sub

End Class
