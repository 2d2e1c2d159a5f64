Partial Public Class Form_DataGridView
    Inherits System.Windows.Forms.Form

#Region "    Ctor und eigene Variablen        "
    ''' <summary>
    ''' Grid is read-only with adding and deleting disabled, so the view or table passed in is only
    ''' displayed.
    ''' </summary>
    Public Sub New(ByVal dv As DataView)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Me.DataGridView1.DataSource = dv
    End Sub

    Public Sub New(ByVal DT As DataTable)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        Me.DataGridView1.DataSource = DT
    End Sub
#End Region

    Private Sub but_schliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_schliessen.Click
        Me.Close()
    End Sub
End Class
