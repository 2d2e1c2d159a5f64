' Windows form that starts the full analysis and, when Entwicklung is set, shows buttons for
' report design tests. The analysis handler locks the trigger button, shows a wait message and
' progress bar, passes the form itself to Class_Analyse.ANALYSE, then restores the controls.
Imports vb = Microsoft.VisualBasic
Public Class Form_Analyse
    Inherits System.Windows.Forms.Form
    Dim oForm As New Class_Fenster(Me)
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
        ' The design-test buttons appear only when Entwicklung is True.
        but_AYReportDesign01.Visible = Entwicklung
        but_AYReportDesign02.Visible = Entwicklung
        but_AYReportDesign03.Visible = Entwicklung
        but_AYReportDesign04.Visible = Entwicklung
    End Sub

    Private Sub but_AnalyseVoll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AnalyseVoll.Click
        GC.Collect()
        GC.WaitForPendingFinalizers()
        ' When CheckBox1 is checked, Form_Ziele(4) opens non-modally before the analysis starts.
        If Me.CheckBox1.Checked = True Then
            Dim Form As New Form_Ziele(4)
            Form.Show()
        End If

        Me.but_AnalyseVoll.Enabled = False
        Me.Label1.Text = "Analyse wird erstellt. Bitte warten..."
        Me.Label2.Text = ""
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Visible = True
        Me.Label1.Visible = True
        Me.Label2.Visible = True
        ' DoEvents lets the message and progress bar repaint before the blocking call.
        System.Windows.Forms.Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Dim ownClass As New Class_Analyse
        ' This runs synchronously on the UI thread, so if it throws, the restore steps below are
        ' skipped and the button stays disabled with the wait cursor.
        ownClass.ANALYSE(Me)
        Me.but_AnalyseVoll.Enabled = True
        Me.ProgressBar1.Visible = False
        Me.Label1.Visible = False
        Me.Label2.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub but_AYReportDesign01_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles but_AYReportDesign01.Click
        Dim ownClass As New Class_Analyse
        ' Each test button passes its own number to Report_TEST.
        ownClass.Report_TEST(1)
        ownClass = Nothing
    End Sub

    Private Sub but_AYReportDesign02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_AYReportDesign02.Click
        Dim ownClass As New Class_Analyse
        ownClass.Report_TEST(2)
        ownClass = Nothing
    End Sub

    Private Sub but_AYReportDesign03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles but_AYReportDesign03.Click
        Dim ownClass As New Class_Analyse
        ownClass.Report_TEST(3)
        ownClass = Nothing
    End Sub
End Class
