''' <summary>
''' Seite im Hauptfenster: die Ausgaben oder Einnahmen des Haushaltsbuchs der letzten zwölf Monate
''' als Liste, eine Zeile je Monat und eine Spalte je Kategorie.
''' </summary>
Public Class Form_HHAuswListe

    Private oHH As New Class_Haushaltsbuch

    Public Sub New()
        InitializeComponent()
        M_Prog.SetGradientToPanel(PanelUEBS, Color.FromArgb(92, 135, 207), Color.FromArgb(16, 67, 157), 90)
    End Sub

    Public Sub Aufruf()
        Liste_fuellen()
        Me.Show()
    End Sub

    Private Sub Liste_fuellen()
        oHH.DT_aus_DB_fuellen_DIAGRAMM(DateSerial(Today.Year, Today.Month - 11, 1), Today.Date, IIf(rad_Einnahmen.Checked, 1, 2))
        Dim dt As DataTable = oHH.Get_DT_KAT
        ' Mono's grid binds anew when its window is made, dropping the formats set below, so the
        ' window is made first.
        Dim Fenster As IntPtr = DGV.Handle
        DGV.DataSource = dt
        For Each col As DataGridViewColumn In DGV.Columns
            col.DefaultCellStyle.Format = "n"
            col.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        If DGV.Columns.Contains("Monat") Then
            DGV.Columns("Monat").DefaultCellStyle.Format = ""
            DGV.Columns("Monat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        End If
    End Sub

    Private Sub rad_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rad_Einnahmen.CheckedChanged
        Liste_fuellen()
    End Sub

End Class
