Public Class Form_Dummy

    ''' <summary>
    ''' Reapplies the designer's same background colour after InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.BackColor = Color.FromArgb(216, 228, 248)
    End Sub

End Class
